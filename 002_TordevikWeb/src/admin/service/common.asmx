<%@ WebService Language="VB" Class="Tordevik.Web.Manage.service.common" %>
