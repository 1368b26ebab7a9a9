Option Explicit On

Imports System.Web

'后台页头：网站名称
Public Class _System_Admin_Head
    Public SytavexPersonal_Host_Class_Object
    Private Response As HttpResponse = HttpContext.Current.Response
    Private Request As HttpRequest = HttpContext.Current.Request
    Private Server As HttpServerUtility = HttpContext.Current.Server
    Private Session As System.Web.SessionState.HttpSessionState = HttpContext.Current.Session

    Public Sub SytavexPersonal_InitIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo Err_Handle
        ' Web_Name is written unencoded, before a fixed label. The whole string is built before
        ' writing, so an error writes nothing.
        Response.Write("<div class=""admin_head"">" & SytavexPersonal_Host_Class_Object.Web_Name & " 管理中心</div>" & vbCrLf)
        Exit Sub
Err_Handle:
        ' The page keeps running; only the head is missing.
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub
End Class
