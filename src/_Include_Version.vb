Option Explicit On 
Imports System.Web

Public Class _Include_Version
	Public SytavexPersonal_Host_Class_Object
    Public Const Str_Soft_Version = "V2010 全功能个人版(国庆60周年纪念版)"
    Sub SytavexPersonal_InitIncludeFiles()
    End Sub
    ''' <summary>
    ''' These initialisers run at construction and read HttpContext.Current, so an instance must be
    ''' created while a request is being handled.
    ''' </summary>
    Dim Response As HttpResponse = HttpContext.Current.Response
    Dim Request As HttpRequest = HttpContext.Current.Request
    Dim Application As HttpApplicationState = HttpContext.Current.Application
    Dim Server As HttpServerUtility = HttpContext.Current.Server
    Dim Session As System.Web.SessionState.HttpSessionState = HttpContext.Current.Session
	Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub

    Sub SytavexPersonal_Page_Init()
        On Error GoTo Err_Handle
    Exit_Err_Handle:
        Exit Sub
    Err_Handle:
        ' Errors are logged as a decoded prefix followed by Err.Description, and then the sub
        ' exits normally.
        Utilities.VbHelpers.AppendLogLine(LicenseCheck.DecodeBase64Unicode("") & Err.Description)
        GoTo Exit_Err_Handle
    End Sub
End Class
