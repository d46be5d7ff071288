Imports System.Data.OleDb
Imports Tordevik.Web.Manage.Model

Partial Public Class news
    Inherits System.Web.UI.Page

End Class
