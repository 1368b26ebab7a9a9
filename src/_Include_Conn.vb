Option Explicit On

Imports System.Web

'********************************************************
'* 打开网站数据库（站点设置 Safe_Date 指明的文件，同安装程序），交给宿主的 conn
'********************************************************
Public Class _Include_Conn
    ''' <summary>
    ''' Host object: Page_Init reads Safe_Date from it, and the conn property keeps the connection
    ''' on it whenever it has a conn member.
    ''' </summary>
    Public SytavexPersonal_Host_Class_Object
    Private connValue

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
        ' Assigned through the conn property, so the new connection is stored on the host, or in
        ' connValue when the host has no conn member.
        conn = New ADODB.Connection()
        conn.Open("DBQ=" & Server.MapPath("" & SytavexPersonal_Host_Class_Object.Safe_Date & ""))
        Exit Sub
Err_Handle:
        ' A failed create or open is only logged, so the page goes on and conn may hold a
        ' connection that was never opened.
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

    Public Property conn() As Object
        Get
            On Error Resume Next
            conn = SytavexPersonal_Host_Class_Object.conn
            ' Error 438 means the host lacks a conn member, so connValue is used. Any other error
            ' is swallowed and the getter returns Nothing.
            If Err.Number = 438 Then Err.Clear() : conn = connValue
        End Get
        Set(ByVal Value As Object)
            On Error Resume Next
            SytavexPersonal_Host_Class_Object.conn = Value
            If Err.Number = 438 Then Err.Clear() : connValue = Value
        End Set
    End Property
End Class
