' Stand-in for the hospital's sign-in, which is not part of this project. It asks for a hospital
' code, puts it into Session("HoCode") and returns to the address in ReturnUrl.
Imports System.Web
Imports System.Web.SessionState

Public Class SignIn
    Implements IHttpHandler, IRequiresSessionState

    Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

    Public Sub ProcessRequest(ByVal Context As HttpContext) Implements IHttpHandler.ProcessRequest
        If Context.Request.HttpMethod = "POST" AndAlso Context.Request.Form("HoCode") <> "" Then
            Context.Session("HoCode") = Context.Request.Form("HoCode")
            Context.Response.Redirect(If(Context.Request.QueryString("ReturnUrl"), "~/PAssessment/AssessmentRateIncreaseList.aspx"), False)
        Else
            Context.Response.Write("<!DOCTYPE html><html><body><form method=""post"">Hospital code <input name=""HoCode"" required> <button>Sign in</button></form></body></html>")
        End If
    End Sub
End Class
