Option Explicit On

Imports System.Web

Partial Public Class _Include_SytaVex_CreatFile

    '********************************************************
    '* Dim 变量声明
    '********************************************************
    Public SytavexPersonal_Host_Class_Object
    Dim _valueSlotOne
    Dim _valueSlotTwo
    Dim _valueSlotThree
    Dim _valueSlotFour
    Dim _valueSlotFive
    Dim _footECopyRightValue
    Dim _footCopyRightValue
    Dim _footCertValue
    Dim _creatContClassValue
    Dim _creatIndexClassValue
    Dim _creatPageContValue
    Dim _sortIdFallback
    Dim _classIdValue
    Dim _modeValue
    Dim _modeMenuValue
    Dim _connValue
    Dim _sortDirNameValue
    Dim _classNameValue
    Dim _classCreatNameValue
    Dim _extraValue
    Dim _titleFallback
    Dim _pageFallback
    Dim _sortNameFallback
    Dim _classIdFallback

    '********************************************************
    '* 内置对象
    '********************************************************
    Dim _response As HttpResponse = HttpContext.Current.Response
    Dim _request As HttpRequest = HttpContext.Current.Request
    Dim _application As HttpApplicationState = HttpContext.Current.Application
    Dim _server As HttpServerUtility = HttpContext.Current.Server
    Dim _session As System.Web.SessionState.HttpSessionState = HttpContext.Current.Session

    '********************************************************
    '* 初始化引用控件
    '********************************************************
    Public Sub SytavexPersonal_InitIncludeFiles()

    End Sub

    '********************************************************
    '* UnLoad 卸载
    '********************************************************
    Public Sub SytavexPersonal_UnloadIncludeFiles()

    End Sub

    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo Localerr
        _response.Write("" & vbLf & "" & vbLf & "")
        Exit Sub
Localerr:
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

End Class
