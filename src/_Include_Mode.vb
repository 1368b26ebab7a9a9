' Emits one line break to the current HTTP response at page initialization, logging the error
' description instead if that write fails.
Imports Microsoft.VisualBasic
Partial Public Class _Include_Mode
    Public SytavexPersonal_Host_Class_Object As Object
    Private _creatContClassFallback, _sortIdFallback, _classIdFallback, _modeFallback, _actionFallback, _rsFallback, _sortNameFallback, _sortDirNameFallback, _sortModeFallback, _classNameFallback, _classCreatNameFallback, _modeMenuFallback, _connFallback As Object
    ''' <summary>
    ''' These fields read HttpContext.Current when the object is constructed, so an instance must be
    ''' created during a request and used only within it.
    ''' </summary>
    Private Response As System.Web.HttpResponse = System.Web.HttpContext.Current.Response
    Private Request As System.Web.HttpRequest = System.Web.HttpContext.Current.Request
    Private Application As System.Web.HttpApplicationState = System.Web.HttpContext.Current.Application
    Private Server As System.Web.HttpServerUtility = System.Web.HttpContext.Current.Server
    Private Session As System.Web.SessionState.HttpSessionState = System.Web.HttpContext.Current.Session
    Public Sub SytavexPersonal_InitIncludeFiles()
    End Sub
    Public Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub


    Public Sub SytavexPersonal_Page_Init()
        ' Any runtime error jumps to the handler; Exit Sub keeps the normal path from running it.
        On Error GoTo SytavexPersonal_Err
        Response.Write("" & vbCrLf)
        Exit Sub

SytavexPersonal_Err:
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub


End Class
