<%@ WebService Language="VB" Class="GatewayStub.LorranexGateway, GatewayStub" %>
<%-- Stands in for the outside service-2 SMS gateway; the class is in LorranexGateway.vb. --%>
