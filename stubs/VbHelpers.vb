' Stand-in for the run-time helpers of the converted (classic ASP) code: each member as its callers use it.
Imports System.IO
Imports System.Web

Namespace Utilities
    Public NotInheritable Class VbHelpers
        ' VBScript's Empty: Nothing, which late-bound VB takes as equal to "", 0 and False.
        Public NotInheritable Class NothingMarker
            Public Shared ReadOnly Value As Object = Nothing
        End Class

        Public Shared Function NormalizeValue(ByVal value As Object) As Object
            If value Is Nothing OrElse TypeOf value Is DBNull Then Return NothingMarker.Value
            Return value
        End Function

        Public Shared Function SafeString(ByVal value As Object) As String
            If NormalizeValue(value) Is Nothing Then Return ""
            Return CStr(value)
        End Function

        Public Shared Function ToCleanString(ByVal value As Object) As String
            Return Trim(SafeString(value))
        End Function

        Public Shared Function GetStringValue(ByVal value As Object) As String
            Return SafeString(value)
        End Function

        Public Shared Function GetLength(ByVal value As Object) As Integer
            Return Len(SafeString(value))
        End Function

        Public Shared Function ToIntegerSafe(ByVal value As Object) As Integer
            If Not IsNumeric(value) Then Return 0
            Return CInt(Fix(CDbl(value)))
        End Function

        Public Shared Function ToNumberOrZero(ByVal value As Object) As Double
            If Not IsNumeric(value) Then Return 0
            Return CDbl(value)
        End Function

        Public Shared Function GetServerVariable(ByVal name As String) As String
            Return SafeString(HttpContext.Current.Request.ServerVariables(name))
        End Function

        Public Shared Function GetCookieValue(ByVal name As String) As String
            Dim cookie As HttpCookie = HttpContext.Current.Request.Cookies(name)
            If cookie Is Nothing Then Return ""
            Return cookie.Value
        End Function

        ' As classic ASP's Response.Redirect: sends the visitor on and ends the page.
        Public Shared Sub RedirectTo(ByVal url As String)
            HttpContext.Current.Response.Redirect(url, True)
        End Sub

        ' Appends a dated line to the site's log, App_Data/Sytavex.log.
        Public Shared Sub AppendLogLine(ByVal line As String)
            Dim folder As String = HttpContext.Current.Server.MapPath("~/App_Data")
            Directory.CreateDirectory(folder)
            File.AppendAllText(Path.Combine(folder, "Sytavex.log"), Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & line & Environment.NewLine)
        End Sub
    End Class
End Namespace
