Imports System.Web
Public Class _System_Admin_Error
Public SytavexPersonal_Host_Class_Object As Object
Private Response As HttpResponse = System.Web.HttpContext.Current.Response
Private Request As HttpRequest = System.Web.HttpContext.Current.Request
Private Application As HttpApplicationState = System.Web.HttpContext.Current.Application
Private Server As HttpServerUtility = System.Web.HttpContext.Current.Server
Private Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session
''' <summary>
''' A shared constructor runs only once, before the class is first used, so
''' LicenseCheck.ShowLockMessage runs once per application domain rather than once per request.
''' </summary>
Shared Sub New()
	LicenseCheck.ShowLockMessage()
End Sub
Public Sub SytavexPersonal_InitIncludeFiles()
End Sub
Public Sub SytavexPersonal_UnloadIncludeFiles()
End Sub
Public Sub SytavexPersonal_Page_Init()
On Error GoTo Err_Handler
' Or, not OrElse, so all three tests always run. The redirect happens when the first session value
' normalizes to NothingMarker.Value, the second is not True, or the trimmed cookie differs from
' the first session value.
If Utilities.VbHelpers.NormalizeValue(Session(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA="))) = Utilities.VbHelpers.NothingMarker.Value Or Utilities.VbHelpers.NormalizeValue(Session(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGcAaQBuAA=="))) <> True Or Utilities.VbHelpers.NormalizeValue(Trim(Utilities.VbHelpers.GetCookieValue(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAEwAbwBnAGkAbgBDAG8AZABlAA==")))) <> Session(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA=")) Then
	Utilities.VbHelpers.RedirectTo(LicenseCheck.DecodeBase64Unicode("TABvAGcAaQBuAC4AQQBzAHAAeAA="))
End If
Response.Write("" & VbCrLf & "" & VbCrLf & "")
Exit Sub
Err_Handler:
' Errors go to the host's Error_Handler rather than this class's own one, so the outcome depends
' on the host.
SytavexPersonal_Host_Class_Object.Error_Handler ("" & Err.Description)
End Sub
'登录检查出错：记下错误并结束页面，页面的其余部分不再输出
Public Sub Error_Handler(ByVal Errmsg As Object)
Utilities.VbHelpers.AppendLogLine("" & Errmsg)
Response.End()
End Sub
End Class
