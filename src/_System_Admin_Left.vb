Option Explicit On

Imports System.Web

'后台菜单：网站的每个后台页面
Public Class _System_Admin_Left
    Public SytavexPersonal_Host_Class_Object
    ''' <summary>
    ''' Bound to the request current at construction, so using this instance in another request
    ''' would write to the old response.
    ''' </summary>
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
        ' Fixed markup, with no host value or session check. The relative link resolves against
        ' the current page's folder.
        Response.Write("<ul class=""admin_left""><li><a href=""Admin_User.aspx"">管理员</a></li></ul>" & vbCrLf)
        Exit Sub
Err_Handle:
        ' Any error is logged, the menu is left out, and the page goes on.
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub
End Class
