<%@ WebService Language="VB" Class="webservice.newsTags" %>
