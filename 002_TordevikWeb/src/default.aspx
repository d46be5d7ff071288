<%@ Page Language="VB" AutoEventWireup="false" Inherits="Tordevik.Web._Default" %>
