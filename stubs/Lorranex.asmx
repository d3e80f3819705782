<%@ WebService Language="VB" Class="GatewayStub.LorranexGateway, GatewayStub" %>
