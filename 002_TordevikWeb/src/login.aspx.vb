Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

Partial Public Class login
    Inherits System.Web.UI.Page

End Class
