' Loads site settings from an XML file into public fields for the current web request.
' SytavexPersonal_Page_Init opens the file with an MSXML DOMDocument, copies the text of one node
' per setting into its matching field, then releases the document. The document is held through
' the Sytavex_Config property. That property stores it on the late-bound host object when that
' object has such a member, and in a private field otherwise. Call SytavexPersonal_Page_Init
' before reading any setting field.
Imports System.Web, System.Web.SessionState
Imports MSXML2
Imports Utilities.VbHelpers
Public Class _Const
    ''' <summary>
    ''' These are read from HttpContext.Current when the instance is created, so it must be created
    ''' inside a request.
    ''' </summary>
    Dim Response As HttpResponse = HttpContext.Current.Response
    Dim Request As HttpRequest = HttpContext.Current.Request
    Dim Application As HttpApplicationState = HttpContext.Current.Application
    Dim Server As HttpServerUtility = HttpContext.Current.Server
    Dim Session As HttpSessionState = HttpContext.Current.Session

    '变量区域
    Public SytavexPersonal_Host_Class_Object
    '读取配置信息
    Public Web_Name
    Public Web_Url
    Public Web_Logo
    Public Web_Desc
    Public Web_Keywords
    Public IsDataBase
    Public SQLserver
    Public SQLdatabase
    Public SQLusername
    Public SQLpassword
    Public Safe_Date
    Public Foot_ECopyRight
    Public Foot_CopyRight
    Public Foot_Cert
    Public Mail_MailName
    Public Mail_MailUrl
    Public Mail_Smtp
    Public Mail_User
    Public Mail_Pass
    Public Mail_Level
    Public Creat_ContClass
    Public Creat_IndexClass
    Public Creat_Mode
    Public Creat_PageCont

    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo err_

        ' Assigning through the property routes the document to the host object or the private
        ' field.
        Sytavex_Config = New DOMDocument
        Sytavex_Config.load(Server.MapPath("%经@"))
        ' If a node is missing, selectSingleNode returns Nothing and reading .text raises an
        ' error, so control jumps to err_ and the later fields keep their earlier values.
        Web_Name = Sytavex_Config.selectSingleNode("%经@13网站名称@").text
        Web_Url = Sytavex_Config.selectSingleNode("%经@13网站网址@").text
        Web_Logo = Sytavex_Config.selectSingleNode("%经@13网站LOGO@").text
        Web_Desc = Sytavex_Config.selectSingleNode("%经@13网站描述@").text
        Web_Keywords = Sytavex_Config.selectSingleNode("%经@13关键字@").text
        IsDataBase = Sytavex_Config.selectSingleNode("%经@13是否用数据库@").text
        SQLserver = Sytavex_Config.selectSingleNode("%经@13SQL@").text
        SQLdatabase = Sytavex_Config.selectSingleNode("%经@13数据库名@").text
        SQLusername = Sytavex_Config.selectSingleNode("%经@13数据库用户名@").text
        SQLpassword = Sytavex_Config.selectSingleNode("%经@13数据库密码@").text
        Safe_Date = Sytavex_Config.selectSingleNode("%经@13时差@").text
        Foot_ECopyRight = Sytavex_Config.selectSingleNode("%经@13底部英文版权@").text
        Foot_CopyRight = Sytavex_Config.selectSingleNode("%经@13底部中文版权@").text
        Foot_Cert = Sytavex_Config.selectSingleNode("%经@13底部认证@").text
        Mail_MailName = Sytavex_Config.selectSingleNode("%经@13邮箱名称@").text
        Mail_MailUrl = Sytavex_Config.selectSingleNode("%经@13邮箱网址@").text
        Mail_Smtp = Sytavex_Config.selectSingleNode("%经@13SMTP服务器@").text
        Mail_User = Sytavex_Config.selectSingleNode("%经@13发件人@").text
        Mail_Pass = Sytavex_Config.selectSingleNode("%经@13密码@").text
        Mail_Level = Sytavex_Config.selectSingleNode("%经@13优先级@").text
        Creat_ContClass = Sytavex_Config.selectSingleNode("%经@13栏目生成路径@").text
        Creat_IndexClass = Sytavex_Config.selectSingleNode("%经@13是否生成类别页@").text
        Creat_Mode = Sytavex_Config.selectSingleNode("%经@13函数@").text
        Creat_PageCont = Sytavex_Config.selectSingleNode("%经@13是否生成文章分页@").text
        Sytavex_Config = Nothing

        ' Runs only when every setting was read without error.
        Response.Write("%经@")
        Exit Sub

err_:
        ' Only the error description is logged; nothing is written to the response on failure.
        AppendLogLine("%经@" & Err.Description)
    End Sub


    Public Property Sytavex_Config() As Object
        Get
            On Error Resume Next
            Sytavex_Config = SytavexPersonal_Host_Class_Object.Sytavex_Config
            ' 438 is the runtime error for an object lacking the requested member, so the getter
            ' falls back to the private field only in that case.
            If Err.Number = 438 Then
                Err.Clear()
                Sytavex_Config = Sytavex_Config_Value
            End If
        End Get
        Set(ByVal Value As Object)
            On Error Resume Next
            SytavexPersonal_Host_Class_Object.Sytavex_Config = Value
            If Err.Number = 438 Then
                Err.Clear()
                Sytavex_Config_Value = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds the document when the host object has no Sytavex_Config member.
    ''' </summary>
    Private Sytavex_Config_Value

    Public Sub SytavexPersonal_InitIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub

End Class
