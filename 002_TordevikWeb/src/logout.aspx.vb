Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

Partial Public Class logout
    Inherits System.Web.UI.Page

End Class
