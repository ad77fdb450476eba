Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' Stand-in for the program's sign-in, which is not part of this project. It puts the user's
''' values from the query string into Session, where the pharmacy pages read them, and opens the
''' pharmacy page. It checks no password.
''' </summary>
Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(context As HttpContext) Implements IHttpHandler.ProcessRequest
        For Each key In {"UserName", "UserRealName", "Designation", "PHCounter", "PHCode", "HoCode"}
            context.Session(key) = context.Request.QueryString(key)
        Next
        context.Response.Redirect("~/Pharmacy/Default.aspx")
    End Sub

End Class
