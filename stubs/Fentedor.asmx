<%@ WebService Language="VB" Class="GatewayStub.FentedorGateway, GatewayStub" %>
<%-- Stands in for the outside service-4 SMS gateway; the class is in FentedorGateway.vb. --%>
