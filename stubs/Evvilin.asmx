<%@ WebService Language="VB" Class="GatewayStub.EvvilinGateway, GatewayStub" %>
