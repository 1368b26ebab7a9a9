' Serves an administrator-account page that handles add, edit and remove requests for admin
' records and then writes the HTML for an edit form and a paged list of accounts. Page_Load points
' the host field at the page, builds nine helper objects that each receive that host, and then
' runs SytavexPersonal_Page_Init. That routine first runs the action chosen by a request value
' against the shared ADO connection, then streams markup, calling the head, left and foot helpers
' at fixed points so their output lands inside the page's table cells. All request values, the
' recordset and the connection live in public fields on the page, so every branch reads and
' overwrites the same state. The many forwarding properties and methods at the end let code that
' holds the page as its host reach configuration, helper-function and hash members through one
' object.
Option Explicit On
Imports System
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports Utilities

''' <summary>
''' One instance handles one request: it owns nine helper objects for the length of Page_Init and
''' releases them at the end of a successful run.
''' </summary>
Public Class _System_Admin_User
    Inherits Page

    ''' <summary>
    ''' Each of these nine fields holds a helper created in SytavexPersonal_InitIncludeFiles. They
    ''' are Nothing before that call and after SytavexPersonal_UnloadIncludeFiles, so any forwarding
    ''' member used outside that window fails on a null reference.
    ''' </summary>
    Public ASPX_SYSTEM_ADMIN_ERROR As _System_Admin_Error
    Public ASPX_INCLUDE_CONFIG As _Include_Config
    Public ASPX_INCLUDE_CONN As _Include_Conn
    Public ASPX_INCLUDE_FUNCTION As _Include_Function
    Public ASPX_INCLUDE_MD5 As _Include_MD5
    Public ASPX_INCLUDE_SYTAVEX_CREATFILE As _Include_SytaVex_CreatFile
    ''' <summary>
    ''' The head, left and foot helpers are initialised with the others, but their Page_Init runs
    ''' later, in the middle of the page markup, because what they write must appear inside specific
    ''' table cells.
    ''' </summary>
    Public ASPX_SYSTEM_ADMIN_HEAD As _System_Admin_Head
    Public ASPX_SYSTEM_ADMIN_LEFT As _System_Admin_Left
    Public ASPX_SYSTEM_ADMIN_FOOT As _System_Admin_Foot

    ''' <summary>
    ''' Set to Me in Page_Load before the helpers are built, so each helper is handed this page as
    ''' its host when it is created.
    ''' </summary>
    Public SytavexPersonal_Host_Class_Object As Object
    ''' <summary>
    ''' Loop counter for the account list. It is declared as Object, so the For loop and the i + 1
    ''' step are late bound.
    ''' </summary>
    Public i As Object
    ''' <summary>
    ''' Creates every helper, copies the host reference into it, and then lets it build its own
    ''' helpers. The host must be assigned before each nested init call, so that helper already
    ''' holds its host when it starts.
    ''' </summary>
    Public Sub SytavexPersonal_InitIncludeFiles()

        ' The error helper is created first, so it already exists when the later helpers run their
        ' own init.
        ASPX_SYSTEM_ADMIN_ERROR = New _System_Admin_Error
        ASPX_SYSTEM_ADMIN_ERROR.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_SYSTEM_ADMIN_ERROR.SytavexPersonal_InitIncludeFiles()

        ' After this call the Web_*, SQL*, Mail_* and Creat_* properties below can be read,
        ' because they all forward to this instance.
        ASPX_INCLUDE_CONFIG = New _Include_Config
        ASPX_INCLUDE_CONFIG.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_CONFIG.SytavexPersonal_InitIncludeFiles()

        ' The connection helper is initialised here, but conn on this page is only a public field.
        ' Nothing shown in this class assigns it, so it must be filled by some helper through the
        ' host before the queries run.
        ASPX_INCLUDE_CONN = New _Include_Conn
        ASPX_INCLUDE_CONN.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_CONN.SytavexPersonal_InitIncludeFiles()

        ASPX_INCLUDE_FUNCTION = New _Include_Function
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_InitIncludeFiles()

        ASPX_INCLUDE_MD5 = New _Include_MD5
        ASPX_INCLUDE_MD5.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_MD5.SytavexPersonal_InitIncludeFiles()

        ASPX_INCLUDE_SYTAVEX_CREATFILE = New _Include_SytaVex_CreatFile
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytavexPersonal_InitIncludeFiles()

        ' These three are rendering helpers. Init only prepares them; their output comes from the
        ' Page_Init calls placed between Response.Write lines further down.
        ASPX_SYSTEM_ADMIN_HEAD = New _System_Admin_Head
        ASPX_SYSTEM_ADMIN_HEAD.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_SYSTEM_ADMIN_HEAD.SytavexPersonal_InitIncludeFiles()

        ASPX_SYSTEM_ADMIN_LEFT = New _System_Admin_Left
        ASPX_SYSTEM_ADMIN_LEFT.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_SYSTEM_ADMIN_LEFT.SytavexPersonal_InitIncludeFiles()

        ASPX_SYSTEM_ADMIN_FOOT = New _System_Admin_Foot
        ASPX_SYSTEM_ADMIN_FOOT.SytavexPersonal_Host_Class_Object = SytavexPersonal_Host_Class_Object
        ASPX_SYSTEM_ADMIN_FOOT.SytavexPersonal_InitIncludeFiles()

    End Sub
    ''' <summary>
    ''' Releases the helpers in the order they were created, letting each release its own helpers
    ''' before the field is cleared. It must follow InitIncludeFiles: if any field is Nothing, the
    ''' matching call throws.
    ''' </summary>
    Public Sub SytavexPersonal_UnloadIncludeFiles()
        ' Each helper unloads itself before its reference is dropped, so nested helpers are
        ' released while the parent can still reach them.
        ASPX_SYSTEM_ADMIN_ERROR.SytavexPersonal_UnloadIncludeFiles()
        ASPX_SYSTEM_ADMIN_ERROR = Nothing
        ASPX_INCLUDE_CONFIG.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_CONFIG = Nothing
        ASPX_INCLUDE_CONN.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_CONN = Nothing
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_FUNCTION = Nothing
        ASPX_INCLUDE_MD5.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_MD5 = Nothing
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_SYTAVEX_CREATFILE = Nothing
        ASPX_SYSTEM_ADMIN_HEAD.SytavexPersonal_UnloadIncludeFiles()
        ASPX_SYSTEM_ADMIN_HEAD = Nothing
        ASPX_SYSTEM_ADMIN_LEFT.SytavexPersonal_UnloadIncludeFiles()
        ASPX_SYSTEM_ADMIN_LEFT = Nothing
        ASPX_SYSTEM_ADMIN_FOOT.SytavexPersonal_UnloadIncludeFiles()
        ASPX_SYSTEM_ADMIN_FOOT = Nothing

    End Sub

    ''' <summary>
    ''' Entry point for the request: assign the host, build the helpers, then run the page logic.
    ''' The order matters because Page_Init uses the helpers and the helpers use the host.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must come before SytavexPersonal_InitIncludeFiles, which copies this value into every
        ' helper.
        SytavexPersonal_Host_Class_Object = Me
        SytavexPersonal_InitIncludeFiles()
        SytavexPersonal_Page_Init()
    End Sub
    ''' <summary>
    ''' Runs the requested action, if any, and then writes the whole page. Some action branches stop
    ''' the response with Response.End before any markup is written. Otherwise the flow is: action,
    ''' header, edit or add form, paged list, footer, unload.
    ''' </summary>
    Public Sub SytavexPersonal_Page_Init()

        ' Sends any run-time error to the Errmsg label at the end of the routine. The rest of the
        ' routine is skipped and the error is logged.
        On Error GoTo Errmsg

        ' Only the six non-rendering helpers run their Page_Init here. The head, left and foot
        ' helpers run theirs later so their markup lands where the page table expects it.
        ASPX_SYSTEM_ADMIN_ERROR.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_CONFIG.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_CONN.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_MD5.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytavexPersonal_Page_Init()

        '禁止转移代码开始
        SytavexPersonal_Action = Request(LicenseCheck.DecodeBase64Unicode(""))
        ' Add branch. It is taken when the action value equals the first decoded constant. The
        ' three action checks are separate If blocks, not an ElseIf chain, so each one is tested
        ' in turn.
        If SytavexPersonal_Action = LicenseCheck.DecodeBase64Unicode("QQBkAGQA") Then
            ' The user, password and lock values are each passed through SytaVex_Eck before use,
            ' and the results are stored in the shared page fields.
            Admin_User = Me.SytaVex_Eck(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA=")))
            Admin_Pass = Me.SytaVex_Eck(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AUABhAHMAcwA=")))
            Admin_Lock = Me.SytaVex_Eck(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")))
            ' All three values must differ from VbHelpers.NothingMarker after normalisation. If
            ' any one is missing, the Else branch writes a message and ends the response.
            If VbHelpers.NormalizeValue(Admin_User) <> VbHelpers.NothingMarker.Value And VbHelpers.NormalizeValue(Admin_Pass) <> VbHelpers.NothingMarker.Value And VbHelpers.NormalizeValue(Admin_Lock) <> VbHelpers.NothingMarker.Value Then
                Rs = New ADODB.Recordset
                ' The user name is placed inside the query with each single quote doubled, so a
                ' name like O'Neil becomes O''Neil inside the quoted literal. A keyset cursor with
                ' optimistic locking allows AddNew and Update on the same recordset.
                Rs.Open(LicenseCheck.DecodeBase64Unicode("") & Replace(Admin_User, "'", "''") & LicenseCheck.DecodeBase64Unicode("JwA="), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                ' EOF here means no row matched the user name, so a new row is added. A match is
                ' handled in the Else branch, which rejects the request.
                If Rs.EOF Then
                    Rs.AddNew()
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA=")).Value = Admin_User
                    ' Stores the hash of the password rather than the password itself. Pmode is
                    ' read from the MD5 helper through the forwarding property.
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AUABhAHMAcwA=")).Value = MD5(Admin_Pass, Pmode)
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")).Value = Admin_Lock
                    ' The creation time and the client address from the server variables are
                    ' filled on the server side and are never taken from the request.
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ARABhAHQAZQB0AGkAbQBlAA==")).Value = Now()
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBwAA==")).Value = VbHelpers.GetServerVariable(LicenseCheck.DecodeBase64Unicode("cgBlAG0AbwB0AGUAXwBhAGQAZAByAA=="))
                    ' Writes the new row through the open recordset. A failure here jumps to
                    ' Errmsg, skipping the Close below.
                    Rs.Update()
                    Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Else
                    ' A matching name already exists, so a message is written and the recordset is
                    ' closed before Response.End. Once Response.End runs, nothing after it in this
                    ' routine executes.
                    Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAcgBpAHARoWLpCUoUNGRfISqVfLDtBCvZVYJ3ERHJMvDpLRVBNSZOQMSSvtOkINIRqCMaPG7XfyH1AAdPpxZoAD6GasXjAUXNlVKyHPCMpJBjVYnL+02pTqDOPT8V/rb5Q9JjBPeuSIiV/thKDOB3IUmJiBTvXNQKdzX7EF1MrJNzSYFVJXH6VJtIpzSeHL2ZtOUcWGGKKlO3MMoWquGtNHXWNJZfCLNWynReOBTGeSM4IObYcTAaEMRKlkEfQBrHLoCzJJ9FJXCxSSOIFMWlOY1IOXQhAJTJNbEyUHaDjPI5TJ2Y"))
                    Rs.Close()
                    Response.End()
                End If
                ' Reached only on the insert path, because the rejection path has already ended
                ' the response.
                Rs.Close()
                Rs = Nothing
            Else
                ' Missing fields end the request here, before any page markup or list output is
                ' sent.
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Response.End()
            End If
        End If
        ' Edit branch, selected by the second decoded action constant.
        If SytavexPersonal_Action = LicenseCheck.DecodeBase64Unicode("RQBkAGkAdAA=") Then
            ' The record ID is read through SytaVex_ReqNum and later appended to the query without
            ' quotes, so it is expected to be numeric.
            Admin_ID = Me.SytaVex_ReqNum(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBEAA==")))
            Admin_Pass = Me.SytaVex_Eck(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AUABhAHMAcwA=")))
            Admin_Lock = Me.SytaVex_Eck(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")))
            ' Only the lock and password values are checked for presence. The ID is not checked
            ' here, so a missing ID goes straight into the query text.
            If VbHelpers.NormalizeValue(Admin_Lock) <> VbHelpers.NothingMarker.Value And VbHelpers.NormalizeValue(Admin_Pass) <> VbHelpers.NothingMarker.Value Then
                Rs = New ADODB.Recordset
                ' Opens the row selected by the appended ID, with the same updatable cursor and
                ' lock settings as the add branch.
                Rs.Open(LicenseCheck.DecodeBase64Unicode("UwBlALiSTPKpSAWAKURuJCJIRqBoCE2GuQGpKADKQGMkGJtXocVqVPbDnKMgCQJYTAOgPYHHBHJrMBaEidFcWLkVEHPeVG4ACLF=") & Admin_ID, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
                If Rs.EOF = False Then
                    ' The stored hash is replaced only when the cleaned password string differs
                    ' from a decoded constant. Otherwise the existing hash is kept and only the
                    ' lock flag changes.
                    If VbHelpers.ToCleanString(Admin_Pass) <> LicenseCheck.DecodeBase64Unicode("") Then
                        Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AUABhAHMAcwA=")).Value = MD5(Admin_Pass, Pmode)
                    End If
                    ' The lock value is written on every successful edit, whether or not the
                    ' password changed.
                    Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")).Value = Admin_Lock
                    Rs.Update()
                    Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Else
                    ' No row has that ID, so the branch writes a message, closes the recordset and
                    ' stops the response.
                    Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                    Rs.Close()
                    Response.End()
                End If
                Rs.Close()
                Rs = Nothing
            Else
                ' A missing lock or password value ends the request before any markup is written.
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Response.End()
            End If
        End If
        ' Third action branch, selected by yet another decoded constant. Unlike the other two, it
        ' writes a message but does not end the response, so the page and the refreshed list are
        ' still rendered afterwards.
        If SytavexPersonal_Action = LicenseCheck.DecodeBase64Unicode("") Then
            ' This branch reads its ID from a different request key than the edit branch.
            AdminID = Me.SytaVex_ReqNum(Request(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAEkARAA=")))
            ' The statement text is a decoded prefix followed by the ID from SytaVex_ReqNum,
            ' stored in the shared Sql field.
            Sql = LicenseCheck.DecodeBase64Unicode("RABlAGwAZQB0AGUAIABGAHIAbwBtACAAQQBkAG0AaQBuACAAVwBoAGUAcgBlACAAQQBkAG0AaQBuAF8ASQBEACAAPQAgAA==") & AdminID
            ' Runs directly on the connection with no recordset, so nothing needs closing
            ' afterwards.
            conn.Execute(Sql)
            Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        End If
        '禁止转移代码结束

        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        ' From here on the page is written piece by piece; every tag that opens here is closed
        ' further down, often many lines later.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABoAHQAbQBsAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABoAGUAYQBkAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABtAGUAdBZpBACEmON6FFINmZJdHNWPrNT9VNhCoiW5MTRUYtKeOR0UyNMxGG1VoHJjSUAVzPAgHNGJQdHgXQLPejTgGVYWOBUbGFQRRADhTLWNHIB4CMRYJnVuZJBHqVCvYUgKVLKqMQbXYZXgGXFFREC6LR6JVrXdOVIPWmUnAHKQLiLqJA9LLfCYUK=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        ' The site name comes from the configuration helper through the Web_Name property, so it
        ' depends on that helper already being initialised.
        Response.Write(Web_Name)
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAaQB0AGwAZQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABsAGsNxhJqUTDBrMDxLILDBhX6EJOAWePzOA1WSyXrHAHVNcUiJLKKxfDyAWCQfqYhIQGXKCLrITDRwEY9KKHPuuG2NFqPdZZnWVNLrRSzCZPQwNCoWL5NIDT="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAxeCkRVUPdIBcSZtDLMHkFSiMxWJtTMfDWEP2LMSCWnFmIURRUYIJIFNJvmFaZERMuLWoWG5HJcRhIBTDraRaKITIKSInUU8FIpUyTHtFfpWrTHVQokFkXX4CEkKxMLNFAiA4DD9EmhFfSMOJtKLpSFNDZnDXAP=="))
        ' Opens an inline script block written line by line. Its braces are matched by the writes
        ' that follow, up to the closing script tag.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAcgBpAHAAdAAgAGwAYQBuAGcAdQBhAGcAZQA9ACIAagBhAHYAYQBzAGMAcgBpAHAAdAAiAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("ewANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgAHYAYQByACAAZQAgAD0AIABmAG8AcgBtAC4AZQBsAGUAbQBlAG4AdABzAFsAaQBdADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgAGkAZgAgACgAZQAuAG4AYQBtAGUAIAAhAD0AIAAnAGMAaABrAGEAbABsACcAKQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAMZLUDQsWZLZESJjQFFOBbQvUXsUTSYjKNmGSSWfZKBSMVDsWRCHcbGqZX8SHcEePAtEbtHeVKkXiPEjROVByFKmMIXBicJkCZACUrSNVF=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAB9AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHMAYwByAGkAcAB0AD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABiAG8AZAB5AD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAB0AGEAYgBdZYFRSKF5ZLiYXXJ6YYpIZDLjLVvKFoTwBRNFXVHpHV4RieHcYLDItsN9HAYASNUnSLLBIZGdAYaFEnXdGU1VPzIhJUGLcbV3JJPIsjBkYMJVEjCtYEqMbFCeDUONEERzJXtWddPkYF5PNfPqYDSCHCXvFSKBjFGpDDKDhJFhWFZHaTNpROqPTPTqYIXFRaL+EI9L"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8AHQAZAA+AA=="))
        ' The header helper writes its markup here, between the opening and closing td writes
        ' around it.
        ASPX_SYSTEM_ADMIN_HEAD.SytavexPersonal_Page_Init()
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8DHWQFHLtGKZSWzAtHT3EkZWdDBRAMHUmZMBRXyI0GIZWGsPXKWzCLbF+JReCmAPwLTIQuHAhWTXAswJvAWRUpILfYF0XMmN6DODDWDIdNZVAHlJdECFFTIVmCCHZYITqSKKMAeXzMYFSWQJlGNtAjeBsZLODTtHkVW2HLvT5CNCRPAOeTFZSYlSaSXuEuMPrCJNWFSKjFKxKdfLvZA2KQbBsDMUPApNVKW=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8BAEWGHLzJKoNtGXwMIAGbCC4DLSCNTO7ADHUJmYwACOKlYDuKQvHpwY9HUXPBqBtVL1KlWVeXQDTGuEtBTMBARPnDTwUYeUgAX5WBaP0FR1ZrXOlENNBzaQ5PBfEiJXjTU3GAoWjYSKXFEVeXUmAoeZgGO4UkJPiYLCCIrKpGZbZnFE7CDwZmUCyXJIQIUKqBY2GZkGhKMJIzpO1WJTHuqOjMEiCMYT1MPSRjOPnGB9Z"))
        ' The left-menu helper writes inside the table cell that is opened just before this call.
        ASPX_SYSTEM_ADMIN_LEFT.SytavexPersonal_Page_Init()
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8AHQAZAAgASVJCCFaGVbAWyEaNB3DTcQ8MH8PuTJjSBQMnbU9YSlXhJLeWF9UIxLpEBXRBXTvVIoTcrZwLJ0JcLFiSTCAIiLpAKyIzLC5XOeInFMoVWTESZIlYI9LJiFpUUYObjZ6KDADwfRkEDjDCPY6HQXPqNVmUU7BFVK6YQHHXaCwTKLLZZF8RHnUVTW5LSnBPYTzCXkAYFXhLSHNIWUlTR2LuoFeAQHCyvG1JFDELDEdTXHNIJGtUDaWNzFpPZ6NAbAjBNZMocI2TCYJioYbTOGAJrMhTEeFwAFiITCUPCIbCErVgvCpIQ3ZPrQdFBKFCHZnDIROnRAtZADBsHKsVRPEwWMvCBbUEKKgPFGYAbCdRJTXVvGiNG2OcNBgRNCWLHUiLRVHQnGLYJCWKhUTSHTOReO+AE1D"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgEQGPGGSoECeYeTGiTCKFsLQmTFyVDtCkXHBSZLUgZNEQAEXmHKPLHdXiUSGDahEvQV6VmtB8ETTPMeHXFXDFJVNKRJVBZGSfOGPLilE6UFqPwLRkAH2DYtMvFSJKHKLjFMvQsbGtAO0NnWIrNJMMoOK9UUWVDLKrSTbEClR+BQhPJsE+BY0M4OJwheS9RQTEWFEFAW/Grsp3B6AfkrY3YWVaHUPZFoJ8DY8TdIVzKE0UDKK="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        ' A request ID, when present, switches the form from add mode to edit mode for that
        ' record.
        ID = Me.SytaVex_ReqNum(Request(LicenseCheck.DecodeBase64Unicode("SQBEAA==")))
        ' A present ID leads to a database lookup. A missing ID skips to the Else branch, which
        ' writes the blank add form.
        If VbHelpers.NormalizeValue(ID) <> VbHelpers.NothingMarker.Value Then
            Rs = New ADODB.Recordset
            ' Read-only lock, because this recordset is only used to fill the form fields.
            Rs.Open(LicenseCheck.DecodeBase64Unicode("UwBlALiSTPKpSAWAKURuJCJIRqBoCE2GuQGpKADKQGMkGJtXocVqVPbDnKMgCQJYTAOgPYHHBHJrMBaEidFcWLkVEHPeVG4ACLF=") & ID, conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
            If Rs.EOF = False Then
                Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAEDLdSTKFJYWoDKoIEbBbVAWQsOUcEQTRXhO4WPqFsqEsMV3VHdD/AQQNXgI4VCnRdvCsUX3NKUGnRTtEsTQsMJAEwUFwYFEAqYLbXBMBHKTbOT5ZvcR4CAMFueDwMT2HPGB8SIOSFUQbFUuUjFRlXH1AGRF="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAXRKPmUDELOHHhRYkJaXAbOSWNgWN8QGNSzZE5OSVUSDY7EOFFuVVnHMIVCZCxIT8VEyTuYR9KAUSrGJQYYOEsHKAQBTNvWJqWlgHpPFrQOUTpTJJCdlOvXPbCbUDbLO1FTuR="))
                ' The record ID is written into the form, inside the quoted attribute that is
                ' closed by the next write.
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBEAA==")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAeOPJJSNMjGEjMaNHhSUXQvUReVHqMFrLfTOJCWAPnMQXTCFRlRVRLNpMiHURJbwXmLS9BmaE3UXTIMyFEADfKYhC8MKFGGmHkHCBRjdP6EKeOkYXiPR5XEeBaOXSUKAMxIUqQjkTzKT6LcMNcGURJLrCsJNaFjXS5QMoBeANaBLBOHHNiXX7QBxPtZWYMyuJ9FAJQngDmFGoIPIT9LECPcUGaHC1NSHL="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAxSPZYWPGcMZhQkZTjLXBEmKNdZSHXzhWcDPKTpDRgES7QPfY3GUAROLLxCRFQCrCxVMYNKYVxWWQROTIiRPFPFeSwLMHIyQCsEWtJaaL6DFMYJrGwXJ2VfXMaGDAEAyYqQDOQDFEfACmKsRZjAZOUUTLbAS7ILqR9VQHSCCTwEDEYEcVkSKnXvUFiXDURHRDvDXdAnnDnJZ0RFcCrQRSETfOMXV=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAUFRlPMYPFVRrLDTBYLGgHFCVUPL8BRPVLBX7TMpRTXN3XQpYNAUxUUZNGVWeEAEKAIFpJUXZmDYaSUbRuFY4DPGAUnG2AVSMYCLcTQfNhXZvVP9SNYTiRVHRkOCmNVvLqVMmFL7JoUmGnFbPCZUwsXi/UNYlDEKCGBR+SJ6J"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAWEQDPCsBIFJIQWzRQBBVFLjHDBMMGG1QPNYVkD0MXMCbzJjEFBHXJDlNM5FkMVqDCOTMRDbNXKTNrP1AXYJLlD3FNROSbY+VZiDYhS+CL=="))
                ' The stored user name is written into the form field as it is, after
                ' normalisation.
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA=")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAXNZXbFLLGVQJcFZXXMFWaDIQDPIX7XUBPVUPmNQXKqFOwMFeWyWC3KCPQUcA3POVNJEKaXAvEbLRrNF8USFFiHUFYrJIkWVqMgMHaIG7JoOeCuPmMkyyLhKn/ADCgLRXLWXM+VO8E"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgAWQPYSAdQUGVAKMfVIGNVGK8LGIJYjA7AHzKvgBpDBXXeCZjDNUZpWRfUDQQRPChIDHGYPWnEUJYagGyMXYNWVHhZVQJnxSfYJ5IUBH8FEQRBGPhPG9PnXOoPI8PGGWvRZOEwkRwAWHUfrJiQNsPOYF0HJTDFdEePILJEEAyPUZNsBCTSJMWxzSzSJFZuTI1PUIIDlLkEZZFPIE6PAEXwSO7SPPMGQCjGXzSDnLbLSjCRfSxHJRJQfA5QO4JjOBeAW0KJXO="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACADUCXiQPOZORYvXQFGMKBmWPLBSNU1GTWHYJNwIIWHzJKrLZvFqNY7YCACImU7QWUOZJDrSQdOdKPgIO2SYBSnIDQQmZKaGTnRzBFxLK6KR03NVwYdGAYt/pwQAsN1EMDSRgGTXJ=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AGQAPgANAA=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PABpAG1OcEV9EYGUQCY2LBhAoSCzLP2MTkYoPVXMHUVzOB8UTtRhUZZXPSFkBGVBVKW3VPHUHBQiQLUYdbAlLZ4DHHB3YKNARDTmTI8XbRCpCY3AWNLuEDOCkxBpEQMG"))
                ' Calls the one-argument IIf member of this class, which forwards to the function
                ' helper. The comparison passes a Boolean for a lock value of 0, and the returned
                ' value is written into the first option's markup.
                Response.Write(IIf(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")).Value) = 0))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PgAAXz5lDQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PABpAG6QmMJ1KQIRTJM6XImLaCXoES4HCuIqCUERYXTnGA9OApPvTBBBLFSqYJOOGYS8EHMKURFnWQCLwuOpTG5KCNW4WSYMUANaPA0UmQHhWK6EIQQpTCEFehUpBHTP"))
                ' Same as above for a lock value of 1, so at most one of the two options gets the
                ' marker, based on the stored lock value.
                Response.Write(IIf(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")).Value) = 1))
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgARTMXQUgMKNRBCKhXSIHCPL2NIPTLNIrYAZFeDJlOHpWzYJ0JNPCLbM7QLZVOGXoZT8PrCGgSCJSQLHcUC1WMpJoKUHKWQFbNVaWxEVsOI5EPDGkTDDWIGTjZQAALCJlGCWZCfT6EHwCdaMgDZKSfYVuYSWReILqFJNGSZGeQAXAyFClMP9HjJU8POJDJQV5MNSMoCM5KNGHUOTuGF3PXXCxeyO3CCPGpWpmQmZ+BTnOHwP8RIICMeHFLZ=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgA8AC8AdABkAD4ADQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwBmAG8AcgBtAD4ADQA="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
            Else
                ' No record has the requested ID, so only a message is written in place of the
                ' form. The rest of the page still renders.
                Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAcgBpAHBKqBObBOvVLSEiKMaDxROhBIqVMQC2PDXKEiNkSJRJAKBUILJGbqDrVNIGkRNyLG6HdtB4XZmCxlTrTQ5WjxJxYPYSdVArTAGGzFEqJZfK0FAfgti7D6GK/veQMSJ8UByZqHLtJCDJqdV0TW6MvTJxLYXNMWE7XBwJhhGtHU1TrVJuZKRDIeC6HSwBlbNhWBSDFMPiYIPXqkPcITMVoIQ8OKnAiQLdTDIFqyXuTWgKVpGqRH3QLFLjYAVFPHZjJQ4CTZFeGZAEEiLzZXkVlPM8WR3N"))
            End If
            ' Closes the lookup recordset on both the found and not-found paths.
            Rs.Close()
            Rs = Nothing
        Else
            ' Add-mode form: the same table layout as the edit form, but with no record values
            ' filled in.
            Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIARnCETVTMMxVBzLzGBoDJMTbYBrVBlCBbInXIMBDBKjAXLRRCFeIVMBIiYqIWGXimRcHG0KhuJ8ESIOKzBLLJnFDtN6TBKSClRuDUAKhkZ5WGvDpXBfBO0EMpXgWABSKJZhNJaXbiLzGU3LaLPxSNPHnLC8OFVMESHqYHfZPzX+WQqaqTQyevP1PFH7NQ7XbAPiPL4POKY="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAJTVSwPUQDXOGoLC2UrcQbETNYGBBwEYUCzNAbFR6LWAFzQK6EUURkAJNAeRRrUF1UFGFOJHHXCKTiVZXAeKMcCZMXmOBoGMWGEKJeMQ1UntK1HPTGvcYoZO8RDKJ9URGMQPTyEOKBVkE+BJ6P"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADuEiWLgVRAUhWIbINmUXwTaUACBOHLsZCCVWJAdSBWNFyMhTAHWzmLpZR9IeaR4ZQDCFxBGHKiVCyQ0DTVNQzOnRWLIvoI5PZbQmVOpLD8FYbBxYDWVSXKaYPiGznWdCI6JbKHdGTOWLvAzHGmUmJG5JGgIfFNbQHIZYZYkUU3SVtQeCXNRqkB0FURCbjTePYcDAMI1MFMRmKOlLL9BHTL8IUMUKpNsBZABYQM8TOcOOSN7FLrAFZTkXPHKVROdDQBEIMQyPZ1CbgRqMRVQuxN4CHILFZFiUKKQRVWvWYqFNgHxOT2HJvXbAEOPusP3BQIWvwFbEVIJJlEkSJfAjRNsPWZPZRMkBYlDvzJwID8NGyVhZXVECSFbLSVSjLCxEKMCySSaOGIHvJQiMJiBRQIrUUYRYaG+SI4R"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAUFRlPMYPFVRrLDTBYLGgHFCVUPL8BRPVLBX7TMpRTXN3XQpYNAUxUUZNGVWeEAEKAIFpJUXZmDYaSUbRuFY4DPGAUnG2AVSMYCLcTQfNhXZvVP9SNYTiRVHRkOCmNVvLqVMmFL7JoUmGnFbPCZUwsXi/UNYlDEKCGBR+SJ6J"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgCIVGYPOoFJRYCOFoMMCVBSJ8HAQMCqF3WVpOgzOlJAUPyLLnENOCsOXgWLNCBJUnKGQLPHL3KIHSNkWoGV7CLTUnSOFODEBjXYFUVIVaEDuCsmQzNYQWhdEtLHOCMfPpEZ1CHGX0QVaFJUDxNHsCkOZaWF2QWkItBFuXOaJeFGGQzXK6LOtUEUA0PTPPmtJfAITUxQAlNRaVKWOzJAOXPbT+BOoXHdF6MBFNIoJYFE=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAXNZXbFLLGVQJcFZXXMFWaDIQDPIX7XUBPVUPmNQXKqFOwMFeWyWC3KCPQUcA3POVNJEKaXAvEbLRrNF8USFFiHUFYrJIkWVqMgMHaIG7JoOeCuPmMkyyLhKn/ADCgLRXLWXM+VO8E"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgCNPZYUXcYULXBUJjXZNQJMJ4FRHWNqI1HDqLqhRdSCKYfRKdVPYStCAeVRKNFELfDILLBSTwTSKStlGzKOBLGNHlVZFAoeDrBL8WJRG8EBBONNAxJS3CdZOrJX9SKYPtYNTDgaRiOUVXnASyXQcAJXJbTN5KAcA9WCiPEZJeIDALIDYoISGFxvD7QIcZoFEwWV1XPuS4JAdKUKR5BCsLTdCrEBRPUKBmIC3LICQpEMKLHYS+CK9Y"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACADUCXiQPOZORYvXQFGMKBmWPLBSNU1GTWHYJNwIIWHzJKrLZvFqNY7YCACImU7QWUOZJDrSQdOdKPgIO2SYBSnIDQQmZKaGTnRzBFxLK6KR03NVwYdGAYt/pwQAsN1EMDSRgGTXJ=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AGQAPgANAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("PABpAG4AdVD4ZJBJKBP0BJkFqAOcMQ2ZEdWrMXLPBOSuZO0DBhDpSTURBOVuTFXGVCA7AYIVQSOuVXBGLpFfCMDZBlMjHRUDOQVzVU1YLLSqGRGNAKZjCZNECMMpQEpWtjJmQGoMtiTtSEaLKmS+XJBcViJQVM=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("PABpAG4OuTY2TJTLKJP4KUnNaMKpNK4LGaXdDCMFVOSbKG4AHqOiEC1TSRJtHGGMRTLgIHDUOMVlQRmTuwIoWXoGmoOwFTvYBpTbZNXIGXBkTJPBZLE9OUVGIRFgPI9HDLTtYmzVCvV3HEREEbPTXE=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgXJCTTAEmUTVRXLYnKTIDBNF4GCCWUSJoDPFYmEJvACaKhOH8NSLMFdJ2KJFVPTKiVG6VuYJfBBLCRLXkJB4FRwTzPTOFDOFcZXmUqEIkSQ9GVACuRZNXLRBbQJVJVASlPSDISiT9SMlExdJpCIHSeJVjTFVXpUOtXSTLSLQfVFJQfYOcHI1SeEW1MKVLPGH5PFLKtIS2TMKGLEZrBHbhfOXmhaC0QYTmKF2KASNwOCIZPFB+SD3R"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgA8AC8AdABkAD4ADQA="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwBmAG8AcgBtAD4ADQA="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        End If

        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACKLKLRvARMIDJCjKR7FjoBaSFQMPRGhOAKQhVQgOW4XCGWaCPFYFNMuHXNJeKEnCH4KYGH0HUAZegZvZWTCORQpOKRLdNMeRM0QWoVCBYPDptEzTWfDBKPyOD7NXKE="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAkKSjFAZRyLRcKPqDNzTqKPHBJDExNPNWSDEnBCJGCwPpLWQKfbMfDP6FuiN6NNYJDvHWTJsYLdH2KPSUCmDbRNQEarS1KKuDmMFyUJ0DFhPlEVNHXALxFHwZunDpIU2BrEJiTJOKBlInLVhJvDI2NIiNyBGzMKBCOEPpYI5MLhTdWEDQujP6IIBZoiOzXBzSYXM6HDEVzBOqEN6KKBK1QQTIKfNqYOPQBPB7WQcUDMP5JJxXXBBqGOfKAZXqXSXHNWQaHQ8HttErTLJXdgA6SUVMTMQnABJCHLZcQVgYQpFeEL4XRmIzPUSOaoU1RGOTptMlZWDORkHfNQpXpFVcQZKWPQRjBWsRjmQpCR5BOtKeQTGIMZCmFQBZwYDjLFZPlSNzODQJkWUeARtRYUUbPBECHlDvMFBGEoUkQC8XvWYpLTMXVZNgDQXCFgCDAQDQVuAYZTEQXhC+WC2H"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAhZUDSYVUxDOXNVQMhPOMPJIO4GHCAXFQkWBWUjYXmCToVjOS3XLMREgH4JDTSNTHlGWcLLhBmSZpTklRwIT0OOnGbVMTLLDHVLRNPKUANMASMHJEhJSADsSPgEZZMPEHeDGPCKISlWAGUfBDyQAbWXBHbPRNMScI6TKwTWMQ6ZTJJrOJrCV5VMJT0Bq8J4Rj8YU4TjIQsOS5JHQZ="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAoUEHPLMMeXMDSOPVsZMUODDP5XVAFSMBpRBEWpVIiOOyFtYO0ZFKWFvA4TLMBWDHqIOaUYbYwTDwUwoCoXP1VKvChTZNKQBLNWAWAOLKIVTTRDPYnZKSKmBSjJMIFULIePOMHBVBiFUNGhKQsHXfGKKPeTYZQOpI8EKlOMHU4RXMBdZTqOM5IFPzPHGn6MZ/9EuYPLKAgBUDMATI+YF5E"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAxTZTOZEHfUTIKJHSnFOICQJT0IYOKKHBkAPCIgLElCZeJaBB6PSEUWeO7YVXSVOWlNRoPVbSaYTsRflDwVL4VDhRkWASITHGRWSWFIJAUPCGOWRRfNNJFqYTiAMVRBSIvMCAYCRWqRPNYhLFyKEmRZMIiKVRZDwC2TFlLLWU7PDIBuGRyMT4BLLtAGNv2JK2OWPEDXRLaEFGONRJ+BI0J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABzKHXJTOIaMSJNMIPoGNWVJIA8UUJPKIHeDESTaFPdPFgHyIO5JIEWXxV8JKASULMvFDbKPtTgPZkNrmXxVQ5RTiEsIJSTQEKIXNVLVGNFQRVHBGYjXAIWwDShDPMLTYClSCPAPLPyHCDZrICdEEaEATPkXGWTVvI0WPoDAZP0FZZUcXYqFO5OgaCHLEqRDpX1CKFGUpPTOK=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABeFZZUDJPfYQNWIADiZRIOTHK9YJBIZHIqAFYCrQOfXEvJlIP0XCUPGzD6WWOMCWJjYSfSJgVjGYzSkmEyXP1FHfKxBJSJUJQGOBDYBJIZYJUCNCKaQDSOoFQbNIIRMTVuAILRCKNgZOCKmISfVRnQLYDfUBWTYoC8MXgJKCR1JZLVeJAqUO9ZsHQnVymULdH0YUXAQbMYYX=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
        ' Opens a fresh recordset in the shared Rs field to list the accounts. It is separate from
        ' any recordset used by the action branches, which have closed theirs by now.
        Rs = New ADODB.Recordset
        ' A keyset cursor is used because PageCount, RecordCount and AbsolutePage need a cursor
        ' that supports bookmarks. With a forward-only cursor, ADO reports these counts as -1.
        Rs.Open(LicenseCheck.DecodeBase64Unicode("UwBlAFxFKBZuEEBSHJTrZOURRbDiNO9XqJEwFACVULFmJTrOmjHqLS4GinAwEIKTtqLdQKJLgGOmFZSXGFFuMHwGvtXjHIvNFUBgKLVHIKTyBTYN"), conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        If Rs.EOF = False Then
            ' With no page value in the request the list starts at page 1. Otherwise the value is
            ' converted with VbHelpers.ToIntegerSafe.
            If VbHelpers.NormalizeValue(Request(LicenseCheck.DecodeBase64Unicode("UABhAGcAZQA="))) = VbHelpers.NothingMarker.Value Then
                Curpage = 1
            Else
                Curpage = VbHelpers.ToIntegerSafe(Request(LicenseCheck.DecodeBase64Unicode("UABhAGcAZQA=")))
            End If
            ' Ten rows per page. The assignment must come before PageCount is read on the next
            ' lines, because PageCount is derived from PageSize.
            Rs.PageSize = 10
            ' Clamps the page into the range 1 to PageCount. For example, with 23 rows PageCount
            ' is 3, so a request for page 5 shows page 3, and page 0 or -2 shows page 1.
            If Curpage < 1 Then Curpage = 1
            If Curpage > Rs.PageCount Then Curpage = Rs.PageCount
            ' Moves the cursor to the first row of the chosen page. On page 3 of 23 rows, that is
            ' row 21.
            Rs.AbsolutePage = Curpage
            ' Writes up to PageSize rows. A short last page stops early through the EOF check at
            ' the end of each pass.
            For i = 1 To Rs.PageSize
                Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAITGlKTJCNIFuMFPXXBKuBIMCLVJ1LHVBQLXnHIIYyPHeUFgAhTU5OGNFHnC4SNJIEHWdNEcQFjNiGZoUkpGoPT5DLkMjXVSGPiPKAJwCRcS9XEBFPUNvBBLHcVCfUOSNYNYoCBEMKSKlLNKBmKFvSJjZZNVvOBPFYcU4HRaDDLA8YTLJrBQbWW8S"))
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8AVQBzAGUAcgA=")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAITGlKTJCNIFuMFPXXBKuBIMCLVJ1LHVBQLXnHIIYyPHeUFgAhTU5OGNFHnC4SNJIEHWdNEcQFjNiGZoUkpGoPT5DLkMjXVSGPiPKAJwCRcS9XEBFPUNvBBLHcVCfUOSNYNYoCBEMKSKlLNKBmKFvSJjZZNVvOBPFYcU4HRaDDLA8YTLJrBQbWW8S"))
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ARABhAHQAZQB0AGkAbQBlAA==")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAITGlKTJCNIFuMFPXXBKuBIMCLVJ1LHVBQLXnHIIYyPHeUFgAhTU5OGNFHnC4SNJIEHWdNEcQFjNiGZoUkpGoPT5DLkMjXVSGPiPKAJwCRcS9XEBFPUNvBBLHcVCfUOSNYNYoCBEMKSKlLNKBmKFvSJjZZNVvOBPFYcU4HRaDDLA8YTLJrBQbWW8S"))
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBwAA==")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAITGlKTJCNIFuMFPXXBKuBIMCLVJ1LHVBQLXnHIIYyPHeUFgAhTU5OGNFHnC4SNJIEHWdNEcQFjNiGZoUkpGoPT5DLkMjXVSGPiPKAJwCRcS9XEBFPUNvBBLHcVCfUOSNYNYoCBEMKSKlLNKBmKFvSJjZZNVvOBPFYcU4HRaDDLA8YTLJrBQbWW8S"))

                ' A lock value of 1, after conversion with VbHelpers.ToNumberOrZero, selects the
                ' first marker. Any other value, including an empty field converted to 0, selects
                ' the second.
                If VbHelpers.ToNumberOrZero(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ATABvAGMAawA=")).Value)) = 1 Then
                    Response.Write(LicenseCheck.DecodeBase64Unicode("PABiAV3CQHUyUR6LhpH1CAMXJfZgPVaOxsRzAA1URmDiZPLOExKbUNCKADVjNUPGKtMOoCpvMNYtUPRGufPuTCWHVcY4IK1RVxJ+GZ=="))
                Else
                    Response.Write(LicenseCheck.DecodeBase64Unicode("PABiAJ5XIGOsWG5XbnV4AZHGRbJzIStFuyGcYB9MQlTuXXLVJNZ7FUSPMZYoAIEZJpGLSw0kHFUcDJRKgnVcJGSGHpI6KM4SYnL+GL=="))
                End If
                Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAvJLBVWUHvLMCIUFBrPEMZHYS2VVTOSCYjBRLUdTBuAXeHgDS1EVENEkR9WQVWRMKzTPuGGxXmBSkNicBaDJ7DLdQdHGJICiQAOQnGSnH1BLHFXHJkEVHXtQIqBVHOSOIdCWCCNXTxQYHDwDErVNiCQUYfUZIGWjC6QBmEKJA9JEGIaHGdQA9AOUWnMMPKvRSpDCSUOkZ7ECYECfXVEUUIZJS="))
                ' The record ID is written twice, once in each of the two row action links built
                ' around it.
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBEAA==")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IgA+ADE/nL02FD0PMHL+HTCZXIKsVKOTlNYrPFUZHmQ3NLTNHxNAVXLUmFGfKF0VvbR2XHVEHYNtFQGNIDBdFQ5YeTJsSXkSORZ0JT=="))
                Response.Write(VbHelpers.NormalizeValue(Rs.Fields(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAF8ASQBEAA==")).Value))
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
                Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
                ' Advances the cursor before the EOF test, so the last row of the table is written
                ' before the loop stops. With rows 21 to 23, the loop exits after row 23, on its
                ' third pass.
                Rs.MoveNext()
                If Rs.EOF Then
                    ' Increments the loop variable before Exit For, because leaving the loop this
                    ' way skips the For statement's own increment.
                    i = i + 1
                    Exit For
                End If
            Next i
            Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAGFFpXOYEFRMzRJLCQUDmOOVRVOD9VZHVHDGzLNEDeALuGJzBmUV8CXREPyY3JZSWQWQcGK3WfCQfMNTXIBEhMV9JSeP9HRHTDBZqNBbVOzMcWZpDsyRbBN6LYmUhKFUPJuYQREnZGqL3IUVBCqFYWV=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("PABkAGkAdgAgAGEAbABpAGcAbgA9AGMAZQBuAHQAZQByAD4ADQAKAA=="))
            ' Writes the current page and the page count from the same recordset, so the numbers
            ' agree with the rows just listed.
            Response.Write(LicenseCheck.DecodeBase64Unicode("") + VbHelpers.GetStringValue(Curpage) + LicenseCheck.DecodeBase64Unicode("") + VbHelpers.GetStringValue(Rs.PageCount) + LicenseCheck.DecodeBase64Unicode("PAAvAGIAPgB1mAz/") & LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
            ' RecordCount is the total number of matching rows, not the number shown on this page.
            Response.Write(LicenseCheck.DecodeBase64Unicode("cVE8AGIAPgA=") + VbHelpers.GetStringValue(Rs.RecordCount) + LicenseCheck.DecodeBase64Unicode("PAAvAGIAPgBhZ7CLVV8mAG4AYgBzAHAAOwAmAG4AYgBzAHAAOwAmAG4AYgBzAHAAOwAmAG4AYgBzAHAAOwA="))
            ' Page 1 has no previous link, so a fixed piece of text is written instead.
            If VbHelpers.ToNumberOrZero(Curpage) = 1 Then
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
            Else
                ' The previous link points to Curpage - 1, which is at least 1 because this branch
                ' runs only when Curpage is not 1.
                Response.Write(LicenseCheck.DecodeBase64Unicode("") & VbHelpers.GetStringValue(Curpage - 1) & LicenseCheck.DecodeBase64Unicode(""))
            End If
            ' Compares the normalised current page with PageCount. On the last page a fixed piece
            ' of text replaces the next link.
            If VbHelpers.NormalizeValue(Curpage) = Rs.PageCount Then
                Response.Write(LicenseCheck.DecodeBase64Unicode(""))
            Else
                ' The next link carries Curpage + 1 in its Page query value. PageCount is also
                ' written in this string.
                Response.Write(LicenseCheck.DecodeBase64Unicode("WwA8AGEAIABoAHIAZQBmAD0AJwA/AFAAYQBnAGUAPQA=") & VbHelpers.GetStringValue(Curpage + 1) & LicenseCheck.DecodeBase64Unicode("") & VbHelpers.GetStringValue(Rs.PageCount) & LicenseCheck.DecodeBase64Unicode(""))
            End If
            Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAZAA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Else
            ' No accounts exist, so a single message row replaces the list and the pager.
            Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAxLLZAWWWnCTGHYOMvRWPIVYC6WHOTQJJlRFTWcFVgEPgJoVE1XHHDIsY1HQIJJFYuCU0OfJGfWITLGTDtUU6KHlL8OQHUOIYbBLmBKuTxIPmIbkJzCR0JCgKmVVPBMbHMIPdRRoS5BWKZHDScWGpCfEHfAD7DKTLaBIWPIIGrSNIKTNKdMINAJkCGVlHqrFjYjSaFPRRuRZGKPMM+SE5N"))
            Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        End If

        ' Closes the listing recordset. It was opened before the EOF test, so it must be closed on
        ' both paths.
        Rs.Close()
        Rs = Nothing

        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgA8AC8AdABkAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwBmAG8AcgBtAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8AC8AdABhAGIAbABlAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAsLBNYWNI2RRZIEoCaDFXHIMB8XXwPHNT7FObDBIDcYSNUMBDkFXYGGPZtVT2OzaLrPPQSagB2ITOMWJUjLUHMQJNbXGeNQtNxDF9PShRhNDKVglK9WIAGtcIuVAGYXaFhLIfPmDQfURHPJNYmYEaRerAhMF6VYsVmIUGRHIEgEEADiVFgWVHYcBAgTVHCoRNeVEoQYALiYDAHKyU+QN0Q"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAZAAgAGgAZQBpAGcAaAB0AD0AIgA4ACIAPgA8AC8AdABkAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AHIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAYQBiAGwAZQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAYQBiAGwAZQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8AHQAZAA+AA=="))
        ' The footer helper writes its markup inside the cell opened just before this call.
        ASPX_SYSTEM_ADMIN_FOOT.SytavexPersonal_Page_Init()
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAYQBiAGwAZQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAcgBpAHAAdAAgAGwAYQBuAGcAdQBhAGcAZQA9ACIAagBhAHYAYQBzAGMAcgBpAHAAdAAxAC4AMgAiAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode(""))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHMAYwByAGkAcAB0AD4ADQA="))
        ' Releases the helpers only after all output, including the footer, has been written.
        SytavexPersonal_UnloadIncludeFiles()
        ' Leaves before the Errmsg label, so a successful run does not log anything.
        Exit Sub
' Error path: it logs the error and returns without the unload step, leaving the helper fields
' still set.
Errmsg:
        ' Appends a line made of a decoded prefix and the run-time error's description to the log
        ' through VbHelpers.AppendLogLine.
        Call VbHelpers.AppendLogLine(LicenseCheck.DecodeBase64Unicode("") & Err.Description)
    End Sub

    '防止转移代码
    Public SytavexPersonal_Action, Admin_User, Admin_Pass, Admin_Lock As Object
    ''' <summary>
    ''' One recordset field is shared by the action branches, the edit lookup and the list. Each use
    ''' opens a new Recordset and closes it before the next one starts.
    ''' </summary>
    Public Rs As ADODB.Recordset
    ''' <summary>
    ''' These late-bound fields hold request values, SQL text and the connection used above. conn
    ''' must already hold an open connection before any branch runs.
    ''' </summary>
    Public Admin_ID, AdminID, Sql, ID, Curpage, Sytavex_Config, connstr, conn, cRs, SortMode, SortEMode As Object

    'System_Admin_Error文件
    Public Sub Error_Handler(ByRef Errmsg As Object)
        ' Passes the error message to the error helper. The message is passed ByRef, so the helper
        ' may change the caller's variable.
        ASPX_SYSTEM_ADMIN_ERROR.Error_Handler(Errmsg)
    End Sub

    '-------------------------以下为ASP包含文件新增的内容-------------------------------
    'Include_Config.New_INC文件
    Public Property Web_Name() As Object
        Get
            ' Reads straight from the configuration helper. The page keeps no copy, so a value set
            ' through either object is seen by both.
            Web_Name = ASPX_INCLUDE_CONFIG.Web_Name
        End Get
        Set(ByVal Value As Object)
            ' Writes through to the configuration helper, so other code that holds the same helper
            ' sees the new value.
            ASPX_INCLUDE_CONFIG.Web_Name = Value
        End Set
    End Property
    ''' <summary>
    ''' The Web_* properties all forward in the same way, so they are valid only between the
    ''' helpers' init and unload calls.
    ''' </summary>
    Public Property Web_Url() As Object
        Get
            Web_Url = ASPX_INCLUDE_CONFIG.Web_Url
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Web_Url = Value
        End Set
    End Property
    ''' <summary>
    ''' Logo setting, forwarded to the configuration helper; get and set both go through it.
    ''' </summary>
    Public Property Web_Logo() As Object
        Get
            Web_Logo = ASPX_INCLUDE_CONFIG.Web_Logo
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Web_Logo = Value
        End Set
    End Property
    ''' <summary>
    ''' Description setting, forwarded the same way; the page stores nothing of its own.
    ''' </summary>
    Public Property Web_Desc() As Object
        Get
            Web_Desc = ASPX_INCLUDE_CONFIG.Web_Desc
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Web_Desc = Value
        End Set
    End Property
    ''' <summary>
    ''' Keywords setting, forwarded to the configuration helper.
    ''' </summary>
    Public Property Web_Keywords() As Object
        Get
            Web_Keywords = ASPX_INCLUDE_CONFIG.Web_Keywords
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Web_Keywords = Value
        End Set
    End Property
    ''' <summary>
    ''' Database setting, forwarded; this page only passes it through and never reads it itself.
    ''' </summary>
    Public Property IsDataBase() As Object
        Get
            IsDataBase = ASPX_INCLUDE_CONFIG.IsDataBase
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.IsDataBase = Value
        End Set
    End Property
    ''' <summary>
    ''' The SQL* properties expose the configuration helper's database settings through the page,
    ''' for any code that holds the page as its host.
    ''' </summary>
    Public Property SQLserver() As Object
        Get
            SQLserver = ASPX_INCLUDE_CONFIG.SQLserver
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.SQLserver = Value
        End Set
    End Property
    ''' <summary>
    ''' Database name, read from and written to the configuration helper.
    ''' </summary>
    Public Property SQLdatabase() As Object
        Get
            SQLdatabase = ASPX_INCLUDE_CONFIG.SQLdatabase
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.SQLdatabase = Value
        End Set
    End Property
    ''' <summary>
    ''' Database user, forwarded to the configuration helper.
    ''' </summary>
    Public Property SQLusername() As Object
        Get
            SQLusername = ASPX_INCLUDE_CONFIG.SQLusername
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.SQLusername = Value
        End Set
    End Property
    ''' <summary>
    ''' Database password, forwarded to the configuration helper unchanged.
    ''' </summary>
    Public Property SQLpassword() As Object
        Get
            SQLpassword = ASPX_INCLUDE_CONFIG.SQLpassword
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.SQLpassword = Value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded to the configuration helper; nothing in this page reads it.
    ''' </summary>
    Public Property Safe_Date() As Object
        Get
            Safe_Date = ASPX_INCLUDE_CONFIG.Safe_Date
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Safe_Date = Value
        End Set
    End Property
    ''' <summary>
    ''' The Foot_* values are forwarded to the configuration helper, where the footer helper can
    ''' read them.
    ''' </summary>
    Public Property Foot_ECopyRight() As Object
        Get
            Foot_ECopyRight = ASPX_INCLUDE_CONFIG.Foot_ECopyRight
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Foot_ECopyRight = Value
        End Set
    End Property
    Public Property Foot_CopyRight() As Object
        Get
            Foot_CopyRight = ASPX_INCLUDE_CONFIG.Foot_CopyRight
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Foot_CopyRight = Value
        End Set
    End Property
    ''' <summary>
    ''' Certificate text, forwarded to the configuration helper.
    ''' </summary>
    Public Property Foot_Cert() As Object
        Get
            Foot_Cert = ASPX_INCLUDE_CONFIG.Foot_Cert
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Foot_Cert = Value
        End Set
    End Property
    ''' <summary>
    ''' The Mail_* properties forward the mail settings to the configuration helper; this page never
    ''' sends mail itself.
    ''' </summary>
    Public Property Mail_MailName() As Object
        Get
            Mail_MailName = ASPX_INCLUDE_CONFIG.Mail_MailName
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_MailName = Value
        End Set
    End Property
    ''' <summary>
    ''' Mail address setting, forwarded to the configuration helper.
    ''' </summary>
    Public Property Mail_MailUrl() As Object
        Get
            Mail_MailUrl = ASPX_INCLUDE_CONFIG.Mail_MailUrl
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_MailUrl = Value
        End Set
    End Property
    ''' <summary>
    ''' SMTP setting, forwarded to the configuration helper.
    ''' </summary>
    Public Property Mail_Smtp() As Object
        Get
            Mail_Smtp = ASPX_INCLUDE_CONFIG.Mail_Smtp
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_Smtp = Value
        End Set
    End Property
    ''' <summary>
    ''' Mail account user, forwarded to the configuration helper.
    ''' </summary>
    Public Property Mail_User() As Object
        Get
            Mail_User = ASPX_INCLUDE_CONFIG.Mail_User
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_User = Value
        End Set
    End Property
    ''' <summary>
    ''' Mail account password, forwarded to the configuration helper unchanged.
    ''' </summary>
    Public Property Mail_Pass() As Object
        Get
            Mail_Pass = ASPX_INCLUDE_CONFIG.Mail_Pass
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_Pass = Value
        End Set
    End Property
    ''' <summary>
    ''' Mail level, forwarded to the configuration helper.
    ''' </summary>
    Public Property Mail_Level() As Object
        Get
            Mail_Level = ASPX_INCLUDE_CONFIG.Mail_Level
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Mail_Level = Value
        End Set
    End Property
    ''' <summary>
    ''' The Creat_* properties forward the page-generation settings, which the file-creation helper
    ''' members below are named for.
    ''' </summary>
    Public Property Creat_ContClass() As Object
        Get
            Creat_ContClass = ASPX_INCLUDE_CONFIG.Creat_ContClass
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Creat_ContClass = Value
        End Set
    End Property
    ''' <summary>
    ''' Index-generation setting, forwarded to the configuration helper.
    ''' </summary>
    Public Property Creat_IndexClass() As Object
        Get
            Creat_IndexClass = ASPX_INCLUDE_CONFIG.Creat_IndexClass
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Creat_IndexClass = Value
        End Set
    End Property
    ''' <summary>
    ''' Generation mode, forwarded to the configuration helper.
    ''' </summary>
    Public Property Creat_Mode() As Object
        Get
            Creat_Mode = ASPX_INCLUDE_CONFIG.Creat_Mode
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Creat_Mode = Value
        End Set
    End Property
    ''' <summary>
    ''' Content-paging setting, forwarded to the configuration helper.
    ''' </summary>
    Public Property Creat_PageCont() As Object
        Get
            Creat_PageCont = ASPX_INCLUDE_CONFIG.Creat_PageCont
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_CONFIG.Creat_PageCont = Value
        End Set
    End Property
    '-------------------------以上为ASP包含文件新增的内容-------------------------------

    '-------------------------以下为ASP包含文件新增的内容-------------------------------
    'Include_Config.New_INC文件
    Public Shared ReadOnly Property Str_Soft_Version() As Object
        Get
            ' Shared and read-only, so it can be read without an instance and without the
            ' configuration helper being initialised.
            Str_Soft_Version = LicenseCheck.DecodeBase64Unicode("")
        End Get
    End Property
    '-------------------------以上为ASP包含文件新增的内容-------------------------------

    '-------------------------以下为ASP包含文件新增的内容-------------------------------
    'Include_Function.New_INC文件
    Public Property theInstalledObjects() As Object
        Get
            ' Forwards to the function helper; it is valid only while ASPX_INCLUDE_FUNCTION is
            ' set.
            theInstalledObjects = ASPX_INCLUDE_FUNCTION.theInstalledObjects
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_FUNCTION.theInstalledObjects = Value
        End Set
    End Property
    ''' <summary>
    ''' Both arguments are passed ByRef to the function helper, so it may change the caller's
    ''' variables.
    ''' </summary>
    Public Sub SytaVex_CreatHtml(ByRef CreatFile As Object, ByRef CreatTemp As Object)
        ASPX_INCLUDE_FUNCTION.SytaVex_CreatHtml(CreatFile, CreatTemp)
    End Sub
    ''' <summary>
    ''' Returns whatever the function helper returns for the given text.
    ''' </summary>
    Public Function ReplaceConstChar(ByRef strChar As Object) As Object
        ReplaceConstChar = ASPX_INCLUDE_FUNCTION.ReplaceConstChar(strChar)
    End Function
    ''' <summary>
    ''' Used for every numeric ID read from the request on this page. Its result is appended
    ''' directly to query text and is also tested against NothingMarker.
    ''' </summary>
    Public Function SytaVex_ReqNum(ByRef StrName As Object) As Object
        SytaVex_ReqNum = ASPX_INCLUDE_FUNCTION.SytaVex_ReqNum(StrName)
    End Function
    ''' <summary>
    ''' Forwards the text argument to the function helper and returns its result.
    ''' </summary>
    Public Function Changechr(ByRef SytavexPersonal_Str As Object) As Object
        Changechr = ASPX_INCLUDE_FUNCTION.Changechr(SytavexPersonal_Str)
    End Function
    ''' <summary>
    ''' Used on the add and edit paths for the user name, password and lock values before they are
    ''' checked or stored.
    ''' </summary>
    Public Function SytaVex_Eck(ByRef InChar As Object) As Object
        SytaVex_Eck = ASPX_INCLUDE_FUNCTION.SytaVex_Eck(InChar)
    End Function
    ''' <summary>
    ''' Inside this class, a one-argument IIf call resolves to this member rather than the
    ''' three-argument library function, so the form's option markers come from the function helper.
    ''' </summary>
    Public Function IIf(ByRef e As Object) As Object
        IIf = ASPX_INCLUDE_FUNCTION.IIf(e)
    End Function
    ''' <summary>
    ''' Returns the function helper's answer for the given class string.
    ''' </summary>
    Public Function IsObjInstalled(ByRef strClassString As Object) As Object
        IsObjInstalled = ASPX_INCLUDE_FUNCTION.IsObjInstalled(strClassString)
    End Function
    ''' <summary>
    ''' File and folder operations: these forward the path arguments ByRef to the function helper
    ''' and return its results.
    ''' </summary>
    Public Function FileTrue(ByRef FPath As Object) As Object
        FileTrue = ASPX_INCLUDE_FUNCTION.FileTrue(FPath)
    End Function
    ''' <summary>
    ''' Forwards the folder name to the function helper and returns its result.
    ''' </summary>
    Public Function CreateAFolder(ByRef FileName As Object) As Object
        CreateAFolder = ASPX_INCLUDE_FUNCTION.CreateAFolder(FileName)
    End Function
    ''' <summary>
    ''' Forwards the folder name to the function helper and returns its result.
    ''' </summary>
    Public Function DelAFolder(ByRef FileName As Object) As Object
        DelAFolder = ASPX_INCLUDE_FUNCTION.DelAFolder(FileName)
    End Function
    ''' <summary>
    ''' Passes both the current and the new folder name to the function helper.
    ''' </summary>
    Public Function EditAFolder(ByRef FileName As Object, ByRef NewFileName As Object) As Object
        EditAFolder = ASPX_INCLUDE_FUNCTION.EditAFolder(FileName, NewFileName)
    End Function
    ''' <summary>
    ''' Forwards the file name to the function helper and returns its result.
    ''' </summary>
    Public Function FsoDelFile(ByRef FileName As Object) As Object
        FsoDelFile = ASPX_INCLUDE_FUNCTION.FsoDelFile(FileName)
    End Function
    ''' <summary>
    ''' The only argument here passed ByVal, so the caller's variable cannot be changed by the
    ''' helper.
    ''' </summary>
    Public Function CreatFileName(ByVal intNum As Object) As Object
        CreatFileName = ASPX_INCLUDE_FUNCTION.CreatFileName(intNum)
    End Function
    ''' <summary>
    ''' Forwards the path to the function helper and returns its result.
    ''' </summary>
    Public Function SytaVex_Tmpdata(ByRef SytaVex_Path As Object) As Object
        SytaVex_Tmpdata = ASPX_INCLUDE_FUNCTION.SytaVex_Tmpdata(SytaVex_Path)
    End Function
    ''' <summary>
    ''' Passes the body, file name and character-set argument through to the function helper in that
    ''' order.
    ''' </summary>
    Public Function Savefile(ByRef File_Body As Object, ByRef File_Name As Object, ByRef Cset As Object) As Object
        Savefile = ASPX_INCLUDE_FUNCTION.Savefile(File_Body, File_Name, Cset)
    End Function
    ''' <summary>
    ''' Returns the function helper's result for the given address.
    ''' </summary>
    Public Function IsValidEmail(ByRef email As Object) As Object
        IsValidEmail = ASPX_INCLUDE_FUNCTION.IsValidEmail(email)
    End Function
    '-------------------------以上为ASP包含文件新增的内容-------------------------------

    '-------------------------以下为ASP包含文件新增的内容-------------------------------
    'Include_MD5.New_INC文件
    Public Shared ReadOnly Property BITS_TO_A_BYTE() As Object
        Get
            ' Shared constants of 8, 4 and 32, related by 8 × 4 = 32. They need no helper
            ' instance.
            BITS_TO_A_BYTE = 8
        End Get
    End Property
    Public Shared ReadOnly Property BYTES_TO_A_WORD() As Object
        Get
            ' Bytes per word; multiplied by BITS_TO_A_BYTE it gives BITS_TO_A_WORD.
            BYTES_TO_A_WORD = 4
        End Get
    End Property
    Public Shared ReadOnly Property BITS_TO_A_WORD() As Object
        Get
            ' 32 bits, the same value as 8 bits per byte × 4 bytes per word.
            BITS_TO_A_WORD = 32
        End Get
    End Property
    ''' <summary>
    ''' State held by the hash helper and exposed through the page. Setting it changes the value the
    ''' helper itself uses.
    ''' </summary>
    Public Property mdfive() As Object
        Get
            mdfive = ASPX_INCLUDE_MD5.mdfive
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.mdfive = Value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded to the hash helper; the page keeps no value of its own.
    ''' </summary>
    Public Property m_lOnBits() As Object
        Get
            m_lOnBits = ASPX_INCLUDE_MD5.m_lOnBits
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.m_lOnBits = Value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded to the hash helper in the same way.
    ''' </summary>
    Public Property m_l2Power() As Object
        Get
            m_l2Power = ASPX_INCLUDE_MD5.m_l2Power
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.m_l2Power = Value
        End Set
    End Property
    ''' <summary>
    ''' The mode passed to MD5 when a password is stored on the add and edit paths. A change here
    ''' changes how new hashes are produced.
    ''' </summary>
    Public Property Pmode() As Object
        Get
            Pmode = ASPX_INCLUDE_MD5.Pmode
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.Pmode = Value
        End Set
    End Property
    ''' <summary>
    ''' Forwarded to the hash helper; this page never reads it.
    ''' </summary>
    Public Property Dmode() As Object
        Get
            Dmode = ASPX_INCLUDE_MD5.Dmode
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.Dmode = Value
        End Set
    End Property
    ''' <summary>
    ''' The four round steps take all their arguments ByRef, so the hash helper can update the
    ''' caller's state variables in place.
    ''' </summary>
    Public Sub md5_FF(ByRef a As Object, ByRef b As Object, ByRef c As Object, ByRef d As Object, ByRef x As Object, ByRef s As Object, ByRef ac As Object)
        ASPX_INCLUDE_MD5.md5_FF(a, b, c, d, x, s, ac)
    End Sub
    ''' <summary>
    ''' Second round step, forwarded with all seven arguments ByRef.
    ''' </summary>
    Public Sub md5_GG(ByRef a As Object, ByRef b As Object, ByRef c As Object, ByRef d As Object, ByRef x As Object, ByRef s As Object, ByRef ac As Object)
        ASPX_INCLUDE_MD5.md5_GG(a, b, c, d, x, s, ac)
    End Sub
    ''' <summary>
    ''' Third round step, forwarded with all seven arguments ByRef.
    ''' </summary>
    Public Sub md5_HH(ByRef a As Object, ByRef b As Object, ByRef c As Object, ByRef d As Object, ByRef x As Object, ByRef s As Object, ByRef ac As Object)
        ASPX_INCLUDE_MD5.md5_HH(a, b, c, d, x, s, ac)
    End Sub
    ''' <summary>
    ''' Fourth round step, forwarded with all seven arguments ByRef.
    ''' </summary>
    Public Sub md5_II(ByRef a As Object, ByRef b As Object, ByRef c As Object, ByRef d As Object, ByRef x As Object, ByRef s As Object, ByRef ac As Object)
        ASPX_INCLUDE_MD5.md5_II(a, b, c, d, x, s, ac)
    End Sub
    ''' <summary>
    ''' Bit-shift and addition helpers, forwarded to the hash helper's implementations.
    ''' </summary>
    Public Function LShift(ByRef lValue As Object, ByRef iShiftBits As Object) As Object
        LShift = ASPX_INCLUDE_MD5.LShift(lValue, iShiftBits)
    End Function
    ''' <summary>
    ''' Right shift, forwarded with both arguments ByRef.
    ''' </summary>
    Public Function RShift(ByRef lValue As Object, ByRef iShiftBits As Object) As Object
        RShift = ASPX_INCLUDE_MD5.RShift(lValue, iShiftBits)
    End Function
    ''' <summary>
    ''' Rotation, forwarded to the hash helper.
    ''' </summary>
    Public Function RotateLeft(ByRef lValue As Object, ByRef iShiftBits As Object) As Object
        RotateLeft = ASPX_INCLUDE_MD5.RotateLeft(lValue, iShiftBits)
    End Function
    ''' <summary>
    ''' Forwarded to the hash helper's addition; the page adds no logic of its own.
    ''' </summary>
    Public Function AddUnsigned(ByRef lX As Object, ByRef lY As Object) As Object
        AddUnsigned = ASPX_INCLUDE_MD5.AddUnsigned(lX, lY)
    End Function
    ''' <summary>
    ''' The four mixing functions forward their three word arguments to the hash helper.
    ''' </summary>
    Public Function md5_F(ByRef x As Object, ByRef y As Object, ByRef z As Object) As Object
        md5_F = ASPX_INCLUDE_MD5.md5_F(x, y, z)
    End Function
    ''' <summary>
    ''' Second mixing function, forwarded unchanged.
    ''' </summary>
    Public Function md5_G(ByRef x As Object, ByRef y As Object, ByRef z As Object) As Object
        md5_G = ASPX_INCLUDE_MD5.md5_G(x, y, z)
    End Function
    ''' <summary>
    ''' Third mixing function, forwarded unchanged.
    ''' </summary>
    Public Function md5_H(ByRef x As Object, ByRef y As Object, ByRef z As Object) As Object
        md5_H = ASPX_INCLUDE_MD5.md5_H(x, y, z)
    End Function
    ''' <summary>
    ''' Fourth mixing function, forwarded unchanged.
    ''' </summary>
    Public Function md5_I(ByRef x As Object, ByRef y As Object, ByRef z As Object) As Object
        md5_I = ASPX_INCLUDE_MD5.md5_I(x, y, z)
    End Function
    ''' <summary>
    ''' Returns whatever array form the hash helper builds from the message.
    ''' </summary>
    Public Function ConvertToWordArray(ByRef sMessage As Object) As Object
        ConvertToWordArray = ASPX_INCLUDE_MD5.ConvertToWordArray(sMessage)
    End Function
    ''' <summary>
    ''' Returns the hash helper's text form of the word value.
    ''' </summary>
    Public Function WordToHex(ByRef lValue As Object) As Object
        WordToHex = ASPX_INCLUDE_MD5.WordToHex(lValue)
    End Function
    ''' <summary>
    ''' The parameter named mdfive hides the mdfive property inside this function, so the second
    ''' argument, Pmode on this page, is what reaches the helper.
    ''' </summary>
    Public Function MD5(ByRef sMessage As Object, ByRef mdfive As Object) As Object
        MD5 = ASPX_INCLUDE_MD5.MD5(sMessage, mdfive)
    End Function
    '-------------------------以上为ASP包含文件新增的内容-------------------------------

    '-------------------------以下为ASP包含文件新增的内容-------------------------------
    'Include_SytaVex_CreatFile.New_INC文件
    Public Sub SytaVex_CreatIndex(ByRef ProductID As Object, ByRef NewsID As Object, ByRef JobID As Object, ByRef ProCaseID As Object, ByRef VideoID As Object)
        ' Passes the five ID arguments to the file-creation helper ByRef, in the same order.
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_CreatIndex(ProductID, NewsID, JobID, ProCaseID, VideoID)
    End Sub
    ''' <summary>
    ''' Forwards mode, menu and content ID to the file-creation helper.
    ''' </summary>
    Public Sub SytaVex_CreatFile(ByRef Mode As Object, ByRef ModeMenu As Object, ByRef ContID As Object)
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_CreatFile(Mode, ModeMenu, ContID)
    End Sub
    ''' <summary>
    ''' Forwards mode, sort, class and page arguments to the file-creation helper unchanged.
    ''' </summary>
    Public Sub SytaVex_CreatSort(ByRef Mode As Object, ByRef SortID As Object, ByRef ClassID As Object, ByRef CurPage As Object)
        ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_CreatSort(Mode, SortID, ClassID, CurPage)
    End Sub
    ''' <summary>
    ''' Returns the file-creation helper's result for the given tag.
    ''' </summary>
    Public Function SytaVex_ConfigTag(ByRef ConfigTag As Object) As Object
        SytaVex_ConfigTag = ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_ConfigTag(ConfigTag)
    End Function
    ''' <summary>
    ''' Returns the file-creation helper's result for the given index tag.
    ''' </summary>
    Public Function SytaVex_TopMenu(ByRef IndexTag As Object) As Object
        SytaVex_TopMenu = ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_TopMenu(IndexTag)
    End Function
    ''' <summary>
    ''' Forwards the sort and class IDs and returns the file-creation helper's result.
    ''' </summary>
    Public Function SytaVex_LeftMenu(ByRef SortID As Object, ByRef ClassID As Object) As Object
        SytaVex_LeftMenu = ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_LeftMenu(SortID, ClassID)
    End Function
    ''' <summary>
    ''' Returns the file-creation helper's result for the given mode name.
    ''' </summary>
    Public Function SytaVex_ModeID(ByRef ModeName As Object) As Object
        SytaVex_ModeID = ASPX_INCLUDE_SYTAVEX_CREATFILE.SytaVex_ModeID(ModeName)
    End Function
    '-------------------------以上为ASP包含文件新增的内容-------------------------------

End Class
