Option Explicit On 
''' <summary>
''' Page class whose load sequence builds a _Const include object, runs that object's page setup,
''' may redirect the request, writes one decoded string and then releases the include object. All
''' the properties below hold no state of their own and go through ASPX_CONST, so they work only
''' between SytavexPersonal_InitIncludeFiles and SytavexPersonal_UnloadIncludeFiles.
''' </summary>
Public Class _Index : Inherits System.Web.UI.Page
''' <summary>
''' Fields declared without a type are late-bound Objects. The host field is set to the page itself
''' in Page_Load before any include object exists. _fileSystem lives only inside
''' SytavexPersonal_Page_Init. SysRootDir is never assigned in this class, so while it is Nothing it
''' adds nothing to the path it is concatenated into.
''' </summary>
Public SytavexPersonal_Host_Class_Object, _fileSystem, Sytavex_Config, SysRootDir
Sub SytavexPersonal_InitIncludeFiles()
	' The host reference is assigned to the new _Const before its own init call, so that call
	' already has the page available.
	ASPX_CONST = New _Const : ASPX_CONST.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
	ASPX_CONST.SytavexPersonal_InitIncludeFiles()
End Sub
''' <summary>
''' Holds the _Const created in SytavexPersonal_InitIncludeFiles. It is Nothing before Page_Load and
''' after the unload call, so every forwarding property below fails outside that window.
''' </summary>
Public ASPX_CONST As _Const
Sub SytavexPersonal_UnloadIncludeFiles()
	' _Const releases its own state first and only then is the reference dropped. A second call
	' fails because ASPX_CONST is already Nothing.
	Call ASPX_CONST.SytavexPersonal_UnloadIncludeFiles() : ASPX_CONST = Nothing
End Sub

''' <summary>
''' The order is required: the host reference first, then the include object that receives it, then
''' the page logic that calls into that object.
''' </summary>
Protected Sub Page_Load(sender As Object, e As System.EventArgs) Handles Me.Load
    SytavexPersonal_Host_Class_Object = Me
    Call SytavexPersonal_InitIncludeFiles() : Call SytavexPersonal_Page_Init()
End Sub
Sub SytavexPersonal_Page_Init()
    ' Any error in the steps below jumps to Err_Handle, which logs and exits. On that path the
    ' unload call is skipped and ASPX_CONST stays set for the rest of the request.
    On Error GoTo Err_Handle
    Call ASPX_CONST.SytavexPersonal_Page_Init()
    ' A late-bound COM Scripting FileSystemObject, used here for one existence check and released
    ' straight after.
    _fileSystem = New Scripting.FileSystemObjectClass()
    ' The decoded relative path is prefixed with SysRootDir and mapped to a physical path by
    ' Server.MapPath. Only when that file exists is the request sent to the second decoded path.
    If _fileSystem.FileExists(Server.MapPath("" & SysRootDir & LicenseCheck.DecodeBase64Unicode("U3RhdGljL2luZGV4Lmh0bQ=="))) Then
        Call Utilities.VbHelpers.RedirectTo(LicenseCheck.DecodeBase64Unicode("L1N0YXRpYy9pbmRleC5odG0="))
    End If
    _fileSystem = Nothing
    ' The decoded string is written after the redirect check, so it is produced only when the
    ' request reaches this line.
    Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
    Call SytavexPersonal_UnloadIncludeFiles()
Exit_Err_Handle:
    Exit Sub
Err_Handle:
    ' Err.Description is appended to the log, then control goes to the exit label, so the error is
    ' swallowed and never rethrown to ASP.NET.
    Utilities.VbHelpers.AppendLogLine(LicenseCheck.DecodeBase64Unicode("") & Err.Description)
    GoTo Exit_Err_Handle
End Sub

#Region " 网站信息"

    '''<summary>
    '''Web_Name 属性。
    '''</summary>
    Public Property Web_Name() As Object
        Get
            ' Getter and setter both forward to ASPX_CONST.Web_Name, and every property in the
            ' regions below follows the same pattern. A value set here is stored in the include
            ' object and lost when it is unloaded.
            Return Me.ASPX_CONST.Web_Name
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Web_Name = value
        End Set
    End Property

    '''<summary>
    '''Web_Url 属性。
    '''</summary>
    Public Property Web_Url() As Object
        Get
            Return Me.ASPX_CONST.Web_Url
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Web_Url = value
        End Set
    End Property

    '''<summary>
    '''Web_Logo 属性。
    '''</summary>
    Public Property Web_Logo() As Object
        Get
            Return Me.ASPX_CONST.Web_Logo
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Web_Logo = value
        End Set
    End Property

    '''<summary>
    '''Web_Desc 属性。
    '''</summary>
    Public Property Web_Desc() As Object
        Get
            Return Me.ASPX_CONST.Web_Desc
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Web_Desc = value
        End Set
    End Property

    '''<summary>
    '''Web_Keywords 属性。
    '''</summary>
    Public Property Web_Keywords() As Object
        Get
            Return Me.ASPX_CONST.Web_Keywords
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Web_Keywords = value
        End Set
    End Property
#End Region


#Region " 数据连接"

    '''<summary>
    '''IsDataBase 属性。
    '''</summary>
    Public Property IsDataBase() As Object
        Get
            ' Database settings are read and written only through ASPX_CONST; this page keeps no
            ' copy.
            Return Me.ASPX_CONST.IsDataBase
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.IsDataBase = value
        End Set
    End Property

    '''<summary>
    '''SQLserver 属性。
    '''</summary>
    Public Property SQLserver() As Object
        Get
            Return Me.ASPX_CONST.SQLserver
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.SQLserver = value
        End Set
    End Property

    '''<summary>
    '''SQLdatabase 属性。
    '''</summary>
    Public Property SQLdatabase() As Object
        Get
            Return Me.ASPX_CONST.SQLdatabase
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.SQLdatabase = value
        End Set
    End Property

    '''<summary>
    '''SQLusername 属性。
    '''</summary>
    Public Property SQLusername() As Object
        Get
            Return Me.ASPX_CONST.SQLusername
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.SQLusername = value
        End Set
    End Property

    '''<summary>
    '''SQLpassword 属性。
    '''</summary>
    Public Property SQLpassword() As Object
        Get
            Return Me.ASPX_CONST.SQLpassword
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.SQLpassword = value
        End Set
    End Property
#End Region
#Region " 用户登录"
    '''<summary>
    '''Safe_Date 属性。
    '''</summary>
    Public Property Safe_Date() As Object
        Get
            ' Safe_Date forwards to ASPX_CONST like the other settings; this page never reads it
            ' itself.
            Return Me.ASPX_CONST.Safe_Date
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Safe_Date = value
        End Set
    End Property
#End Region

#Region " 网站制作信息"

    '''<summary>
    '''Foot_ECopyRight 属性。
    '''</summary>
    Public Property Foot_ECopyRight() As Object
        Get
            ' Footer settings forward to ASPX_CONST with no conversion.
            Return Me.ASPX_CONST.Foot_ECopyRight
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Foot_ECopyRight = value
        End Set
    End Property

    '''<summary>
    '''Foot_CopyRight 属性。
    '''</summary>
    Public Property Foot_CopyRight() As Object
        Get
            Return Me.ASPX_CONST.Foot_CopyRight
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Foot_CopyRight = value
        End Set
    End Property

    '''<summary>
    '''Foot_Cert 属性。
    '''</summary>
    Public Property Foot_Cert() As Object
        Get
            Return Me.ASPX_CONST.Foot_Cert
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Foot_Cert = value
        End Set
    End Property

#End Region

#Region " 邮件设置"
    '''<summary>
    '''Mail_MailName 属性。
    '''</summary>
    Public Property Mail_MailName() As Object
        Get
            ' Mail settings forward straight to ASPX_CONST; nothing here checks their values.
            Return Me.ASPX_CONST.Mail_MailName
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_MailName = value
        End Set
    End Property

    '''<summary>
    '''Mail_MailUrl 属性。
    '''</summary>
    Public Property Mail_MailUrl() As Object
        Get
            Return Me.ASPX_CONST.Mail_MailUrl
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_MailUrl = value
        End Set
    End Property

    '''<summary>
    '''Mail_Smtp 属性。
    '''</summary>
    Public Property Mail_Smtp() As Object
        Get
            Return Me.ASPX_CONST.Mail_Smtp
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_Smtp = value
        End Set
    End Property

    '''<summary>
    '''Mail_User 属性。
    '''</summary>
    Public Property Mail_User() As Object
        Get
            Return Me.ASPX_CONST.Mail_User
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_User = value
        End Set
    End Property

    '''<summary>
    '''Mail_Pass 属性。
    '''</summary>
    Public Property Mail_Pass() As Object
        Get
            Return Me.ASPX_CONST.Mail_Pass
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_Pass = value
        End Set
    End Property

    '''<summary>
    '''Mail_Level 属性。
    '''</summary>
    Public Property Mail_Level() As Object
        Get
            Return Me.ASPX_CONST.Mail_Level
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Mail_Level = value
        End Set
    End Property
#End Region

#Region " 系统设置"
    '''<summary>
    '''Creat_ContClass 属性。
    '''</summary>
    Public Property Creat_ContClass() As Object
        Get
            ' System settings forward to ASPX_CONST; none are used by this page's own load logic.
            Return Me.ASPX_CONST.Creat_ContClass
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Creat_ContClass = value
        End Set
    End Property

    '''<summary>
    '''Creat_IndexClass 属性。
    '''</summary>
    Public Property Creat_IndexClass() As Object
        Get
            Return Me.ASPX_CONST.Creat_IndexClass
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Creat_IndexClass = value
        End Set
    End Property

    '''<summary>
    '''Creat_Mode 属性。
    '''</summary>
    Public Property Creat_Mode() As Object
        Get
            Return Me.ASPX_CONST.Creat_Mode
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Creat_Mode = value
        End Set
    End Property

    '''<summary>
    '''Creat_PageCont 属性。
    '''</summary>
    Public Property Creat_PageCont() As Object
        Get
            Return Me.ASPX_CONST.Creat_PageCont
        End Get
        Set(ByVal value As Object)
            Me.ASPX_CONST.Creat_PageCont = value
        End Set
    End Property

#End Region

End Class
