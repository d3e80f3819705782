<%@ WebService Language="VB" Class="GatewayStub.FentedorGateway, GatewayStub" %>
