Option Strict On
Option Explicit On


Imports Tordevik.Web
Namespace Global.ASP
    Partial Public Class admin_comment_editgroup_aspx

        Protected Overloads ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
            Get
                Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
            End Get
        End Property

        Protected Overloads ReadOnly Property ApplicationInstance() As System.Web.HttpApplication
            Get
                Return Context.ApplicationInstance
            End Get
        End Property

    End Class
End Namespace
