Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.UI

''' <summary>
''' Helpers shared by the pages: browser scripts, the session check, the log file and dates.
''' </summary>
Public Class GenFunction

    ''' <summary>
    ''' Runs Script in the browser once the page has loaded, after a full or a partial postback.
    ''' </summary>
    Public Sub RunScript(ByVal Page As Page, ByVal Script As String, ByVal AddScriptTags As Boolean)
        ' Mono writes the startup scripts of a full page one after another into one block, so each
        ' one is ended here.
        ScriptManager.RegisterStartupScript(Page, Page.GetType(), Script, Script & ";", AddScriptTags)
    End Sub

    ''' <summary>
    ''' Sends a request whose session holds no hospital code to sign in, which returns to this
    ''' request's address.
    ''' </summary>
    Public Sub CheckSession()
        Dim Context As HttpContext = HttpContext.Current
        If Convert.ToString(Context.Session("HoCode")) = "" Then
            Context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(Context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>
    ''' Appends one line to the log file named by the "LogFile" setting: the time, the message, the
    ''' exception, the user and the screen (either may be empty).
    ''' </summary>
    Public Sub AddToLogFile(ByVal Message As String, ByVal Ex As Exception, ByVal UserCode As String, ByVal ScreenName As String)
        Dim LogFile As String = HttpContext.Current.Server.MapPath(ConfigurationManager.AppSettings("LogFile"))
        Directory.CreateDirectory(Path.GetDirectoryName(LogFile))
        File.AppendAllText(LogFile, String.Join(vbTab, Date.Now.ToString("yyyy-MM-dd HH:mm:ss"), Message, Ex.GetType().FullName & ": " & Ex.Message, UserCode, ScreenName) & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Writes Value in Format, with the invariant culture's separators.
    ''' </summary>
    Public Function GetDateString(ByVal Value As Date, ByVal Format As String) As String
        Return Value.ToString(Format, CultureInfo.InvariantCulture)
    End Function
End Class
