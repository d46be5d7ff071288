Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

Partial Public Class plus
    Inherits System.Web.UI.Page

End Class
