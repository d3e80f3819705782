<%@ WebService Language="VB" Class="GatewayStub.NordetorGateway, GatewayStub" %>
