Namespace Cylaza.Mediware.CAS
    ' Helpers every page of the hospital system shares.
    Public Class GenFunction
        Public Const SignInUrl As String = "~/Login.aspx"

        ' A request without a signed-in session (hospital, counter, user) goes to the sign-in page.
        Public Sub CheckSession()
            Dim context = HttpContext.Current
            If context.Session("HoCode") Is Nothing OrElse context.Session("CACounterCode") Is Nothing OrElse context.Session("UserCode") Is Nothing Then
                context.Response.Redirect(SignInUrl, True)
            End If
        End Sub

        ' Runs the script in the browser after the page or the partial postback has loaded;
        ' onReady waits for the document to be ready first.
        Public Sub RunScript(page As Page, script As String, onReady As Boolean)
            If onReady Then script = "$(function () { " & script & " });"
            ScriptManager.RegisterStartupScript(page, page.GetType(), Guid.NewGuid().ToString(), script, True)
        End Sub

        Public Sub AddToLogFile(message As String, ex As Exception, userCode As String, pageName As String)
            Dim folder = HttpRuntime.AppDomainAppPath & "App_Data"
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "error.log"), DateTime.Now.ToString("s") & " " & userCode & " " & pageName & " " & message & vbLf & ex.ToString() & vbLf)
        End Sub

        Public Function ConvertToDate(text As String, ByRef result As Date, format As String) As Boolean
            Return Date.TryParseExact(text, format, CultureInfo.CurrentCulture, DateTimeStyles.None, result)
        End Function

        Public Function GetDateString(value As Object, format As String) As String
            Return CDate(value).ToString(format)
        End Function
    End Class
End Namespace
