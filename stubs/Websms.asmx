<%@ WebService Language="VB" Class="GatewayStub.WebsmsGateway, GatewayStub" %>
<%-- Stands in for the outside service-1 SMS gateway; the class is in WebsmsGateway.vb. --%>
