<%@ WebHandler Language="VB" Class="Tordevik.Web.Manage.antibot" %>
