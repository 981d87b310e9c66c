<%-- Stand-in for the Service1 web service that Barvy calls (see Service1.vb and README). --%>
<%@ WebService Class="Service1Host.Service1, Service1Host" %>
