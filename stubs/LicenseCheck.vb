' Stand-in for the product's licence check, whose own code is not part of this project.
' It decodes nothing: the code's hidden strings stay hidden, so the jobs behind them stop there.
' The lock notice is written every time it is asked for; no key, setting or date turns it off.
Imports System.Web

Public NotInheritable Class LicenseCheck
    Public Shared Function DecodeBase64Unicode(ByVal text As String) As String
        Return text
    End Function

    Public Shared Sub ShowLockMessage()
        If HttpContext.Current IsNot Nothing Then
            HttpContext.Current.Response.Write("<p>This copy of the program is not licensed.</p>")
        End If
    End Sub
End Class
