<%@ WebService Language="VB" Class="GatewayStub.EvvilinGateway, GatewayStub" %>
<%-- Stands in for the outside service-0 SMS gateway; the class is in EvvilinGateway.vb. --%>
