<%-- STAND-IN: the entry of the stand-in service (stubs/Servico), not the real service. --%>
<%@ WebService Class="Substituto.ServLogisticaDortano" %>
