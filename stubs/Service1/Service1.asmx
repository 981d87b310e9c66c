<%@ WebService Class="Service1Host.Service1, Service1Host" %>
