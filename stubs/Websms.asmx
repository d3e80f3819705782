<%@ WebService Language="VB" Class="GatewayStub.WebsmsGateway, GatewayStub" %>
