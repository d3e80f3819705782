<%@ WebService Language="VB" Class="GatewayStub.NordetorGateway, GatewayStub" %>
<%-- Stands in for the outside service-3 SMS gateway; the class is in NordetorGateway.vb. --%>
