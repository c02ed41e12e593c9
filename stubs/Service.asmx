<%@ WebService Class="Stub.Service" %>
