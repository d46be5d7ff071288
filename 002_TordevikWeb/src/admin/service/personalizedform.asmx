<%@ WebService Language="VB" Class="Tordevik.Web.Manage.Service.personalizedform" %>
