<%@ WebService Language="VB" Class="Dordetix, WebServiceHost" %>
