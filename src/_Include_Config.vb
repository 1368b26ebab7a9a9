' Loads an XML settings document from a server-mapped path when page init runs, copies the text of
' a series of nodes into public fields covering site, database, footer, mail and page-creation
' settings, and then releases the document. The document is held through the Sytavex_Config
' property, which stores it on a host object when that object exposes the member and otherwise in
' a private field. The HTTP objects are captured when an instance is built, so the class must be
' created during a request.
Option Explicit On

Imports System.Web
Imports System.Web.SessionState

Public Class _Include_Config
    ''' <summary>
    ''' Shared constructor, so this call runs once, before the class is first used, and not on every
    ''' instance.
    ''' </summary>
    Shared Sub New()
        LicenseCheck.ShowLockMessage()
    End Sub

    Public Sub SytavexPersonal_InitIncludeFiles()

    End Sub

    Public Sub SytavexPersonal_UnloadIncludeFiles()

    End Sub

    ''' <summary>
    ''' Any runtime error jumps to the handler at the end. A node that cannot be found makes its
    ''' .Text access fail, so fields after that node stay unassigned while earlier ones keep the
    ''' values they were given.
    ''' </summary>
    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo Err_SytavexPersonal_Page_Init

        ' Assigned through the property rather than a field, so the host object shares the
        ' document when it supports the member.
        Sytavex_Config = New MSXML2.DOMDocumentClass()
        Call Sytavex_Config.Load(Server.MapPath(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6BgDEvOC/SSsE/20BSvhGTbgwWQTF4e")))
        Web_Name = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6Eu07yvyCw==")).Text
        Web_Url = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6DTguSJx65Y=")).Text
        Web_Logo = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6JjMiC1M46LU5C4=")).Text
        Web_Desc = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6BoE3U/NsLXI6y5z")).Text
        Web_Keywords = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6AXrP/m9oeVKGe4xH")).Text
        IsDataBase = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6BgDEvOC/fDQ72CDX+Mm")).Text
        SQLserver = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6OxfQAyeCr2w783B")).Text
        SQLdatabase = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6OxfQAyeCpYD2i9cM")).Text
        SQLusername = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6K4orTRNxbyWoMLb")).Text
        SQLpassword = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5g7NYIQ5NCcsXfFKdtO2T6gILJYSa==")).Text
        Safe_Date = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6Buq1HzkmfI=")).Text
        Foot_ECopyRight = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6Mw5Yv81VcVOLwo4")).Text
        Foot_CopyRight = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6BfuHgPE35M=")).Text
        Foot_Cert = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6KqyQWCX")).Text
        Mail_MailName = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6GebaqA=")).Text
        Mail_MailUrl = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6GebfKI=")).Text
        Mail_Smtp = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6IX2")).Text
        Mail_User = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6IXEBg==")).Text
        Mail_Pass = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6Bu5")).Text
        Mail_Level = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6JKASrI=")).Text
        Creat_ContClass = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6E6uANmHKe4=")).Text
        Creat_IndexClass = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6ExpXmqGCO9w07yv")).Text
        Creat_Mode = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6BYT")).Text
        Creat_PageCont = Sytavex_Config.selectSingleNode(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6ExpXmqGCPUkrA==")).Text
        ' Releases the document through the same property, clearing whichever store, host or
        ' local, is holding it.
        Sytavex_Config = Nothing

        ' Reached only when every node above was read without error.
        Response.Write(LicenseCheck.DecodeBase64Unicode("v41dHfLvMAG27Ha9nzWfCbF/bSa4y8HZ4boV4iRdwVb9"))
        ' Stops the success path from falling through into the error handler below.
        Exit Sub
        Err_SytavexPersonal_Page_Init:
        ' Logs the encoded prefix joined with the error description instead of raising, so callers
        ' get no sign of the failure beyond the log.
        Call Utilities.VbHelpers.AppendLogLine(LicenseCheck.DecodeBase64Unicode("v5l1YQXJ1PDnfJzMJjdJ6MijqeSUyL5nu7M=") & Err.Description)
    End Sub

    Public Property Sytavex_Config() As Object
        Set(ByVal Value As Object)
            ' Error 438 is the VB error for an object that does not support the property or
            ' method. Only that case falls back to the private field.
            On Error Resume Next
            SytavexPersonal_Host_Class_Object.Sytavex_Config = Value
            If Err.Number = 438 Then
                Err.Clear()
                localConfig = Value
            End If
        End Set
        Get
            ' Mirrors the setter: it reads from the host first and uses localConfig only when the
            ' host lacks the member.
            On Error Resume Next
            Sytavex_Config = SytavexPersonal_Host_Class_Object.Sytavex_Config
            If Err.Number = 438 Then
                Err.Clear()
                Sytavex_Config = localConfig
            End If
        End Get
    End Property

    ''' <summary>
    ''' Declared without a type, so it is a late-bound Object and member calls on it are resolved at
    ''' run time.
    ''' </summary>
    Public SytavexPersonal_Host_Class_Object
    Public Web_Name, Web_Url, Web_Logo, Web_Desc, Web_Keywords
    Public IsDataBase, SQLserver, SQLdatabase, SQLusername, SQLpassword
    Public Safe_Date, Foot_ECopyRight, Foot_CopyRight, Foot_Cert
    Public Mail_MailName, Mail_MailUrl, Mail_Smtp, Mail_User, Mail_Pass, Mail_Level
    Public Creat_ContClass, Creat_IndexClass, Creat_Mode, Creat_PageCont
    Private localConfig
    ''' <summary>
    ''' These initializers read HttpContext.Current when an instance is constructed, so an instance
    ''' built outside a request has no context to read.
    ''' </summary>
    Private Response As HttpResponse = HttpContext.Current.Response
    Private Request As HttpRequest = HttpContext.Current.Request
    Private Application As HttpApplicationState = HttpContext.Current.Application
    Private Server As HttpServerUtility = HttpContext.Current.Server
    Private Session As HttpSessionState = HttpContext.Current.Session


End Class
