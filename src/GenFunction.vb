Imports System.Globalization
Imports System.IO
Imports System.Web
Imports System.Web.Hosting

Public Class GenFunction

    'Sends a request with no signed-in user to the hospital system's sign-in page, which returns to this page.
    Public Sub CheckSession()
        Dim context As HttpContext = HttpContext.Current
        ' Appending "" turns a missing session value (Nothing) into an empty string, so both count
        ' as signed out.
        If context.Session("UserID") & "" = "" Then
            ' The encoded RawUrl brings the sign-in page back here with the query intact. Redirect
            ' also ends the response, so nothing of this page is sent.
            context.Response.Redirect("~/Login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(context.Request.RawUrl))
        End If
    End Sub

    ''' <summary>
    ''' Creates App_Data if it is missing. It then appends a timestamped line with message, info1
    ''' and info2, followed by the exception text and an empty line.
    ''' </summary>
    Public Sub AddToLogFile(ByVal message As String, ByVal ex As Exception, ByVal info1 As String, ByVal info2 As String)
        Dim logFolder As String = HostingEnvironment.MapPath("~/App_Data")
        Directory.CreateDirectory(logFolder)
        File.AppendAllText(Path.Combine(logFolder, "ErrorLog.txt"), String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2} {3}{4}{5}{4}", Date.Now, message, info1, info2, Environment.NewLine, ex))
    End Sub

    Public Function ConvertToDate(ByVal text As String, ByRef value As Date, ByVal format As String) As Boolean
        ' Returns False when the text does not match format exactly; value is then left at
        ' Date.MinValue.
        Return Date.TryParseExact(text, format, CultureInfo.InvariantCulture, DateTimeStyles.None, value)
    End Function

    Public Function GetDateString(ByVal value As Date, ByVal format As String) As String
        ' The invariant culture keeps the pattern's separators and AM/PM as written. For example,
        ' 5 Jan 2027 14:30 with "dd/MM/yyyy hh:mm:ss tt" gives "05/01/2027 02:30:00 PM".
        Return value.ToString(format, CultureInfo.InvariantCulture)
    End Function

End Class
