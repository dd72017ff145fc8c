<%@ WebService Language="VB" Class="Service1, WebServiceHost" %>
