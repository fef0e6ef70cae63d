<%@ WebService Class="Substituto.ServLogisticaDortano" %>
