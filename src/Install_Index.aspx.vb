Imports System.Web
Imports System.Web.UI
Imports ADODB
Imports Utilities

''' <summary>
''' Multi-step installer page. Page_Load creates four include objects. SytavexPersonal_Page_Init
''' writes the page head and styles, reads the "steps" request value, checks session markers left by
''' earlier steps and dispatches to step1 through step4. step4 validates the submitted administrator
''' fields, writes them to the Admin table and removes files and folders. The many properties and
''' functions after step4 add no logic and forward to the include objects.
''' </summary>
Public Class _Install
    Inherits System.Web.UI.Page
    ''' <summary>
    ''' Set to the page itself in Page_Load and handed to every include object before that object's
    ''' init runs.
    ''' </summary>
    Public SytavexPersonal_Host_Class_Object As Object
    ''' <summary>
    ''' Raw value of the "steps" request key. It is replaced by "step1" when NormalizeValue maps it
    ''' to NothingMarker.Value, and it then selects which step renders.
    ''' </summary>
    Public steps As Object
    Public Sytavex_Config As Object
    ''' <summary>
    ''' ASPX_CONST, ASPX_INCLUDE_VERSION, ASPX_INCLUDE_MD5 and ASPX_INCLUDE_FUNCTION are Nothing
    ''' outside the init/unload window. The forwarding members at the end of the class depend on
    ''' them being set.
    ''' </summary>
    Public ASPX_CONST As _Const
    Public ASPX_INCLUDE_VERSION As _Include_Version
    Public ASPX_INCLUDE_MD5 As _Include_MD5
    Public ASPX_INCLUDE_FUNCTION As _Include_Function

    ''' <summary>
    ''' Creates the four include objects in a fixed order. Each one is given the host reference
    ''' before its own SytavexPersonal_InitIncludeFiles call, so every init already sees the page.
    ''' </summary>
    Public Sub SytavexPersonal_InitIncludeFiles()
        ASPX_CONST = New _Const()
        ASPX_CONST.SytavexPersonal_Host_Class_Object = Me.SytavexPersonal_Host_Class_Object
        ASPX_CONST.SytavexPersonal_InitIncludeFiles()
        ASPX_INCLUDE_VERSION = New _Include_Version()
        ASPX_INCLUDE_VERSION.SytavexPersonal_Host_Class_Object = Me.SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_VERSION.SytavexPersonal_InitIncludeFiles()
        ASPX_INCLUDE_MD5 = New _Include_MD5()
        ASPX_INCLUDE_MD5.SytavexPersonal_Host_Class_Object = Me.SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_MD5.SytavexPersonal_InitIncludeFiles()
        ASPX_INCLUDE_FUNCTION = New _Include_Function()
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_Host_Class_Object = Me.SytavexPersonal_Host_Class_Object
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_InitIncludeFiles()
    End Sub

    ''' <summary>
    ''' Releases the include objects in creation order. There is no handler here, so if one unload
    ''' call throws, the objects after it keep their references.
    ''' </summary>
    Public Sub SytavexPersonal_UnloadIncludeFiles()
        ASPX_CONST.SytavexPersonal_UnloadIncludeFiles()
        ASPX_CONST = Nothing
        ASPX_INCLUDE_VERSION.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_VERSION = Nothing
        ASPX_INCLUDE_MD5.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_MD5 = Nothing
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_UnloadIncludeFiles()
        ASPX_INCLUDE_FUNCTION = Nothing
    End Sub

    ''' <summary>
    ''' Load event entry point. The host reference must be set before the include objects are
    ''' created, and they must exist before the page logic calls into them.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SytavexPersonal_Host_Class_Object = Me
        SytavexPersonal_InitIncludeFiles()
        SytavexPersonal_Page_Init()
    End Sub

    Public Sub SytavexPersonal_Page_Init()
        ' Any error from this point jumps to the label at the end of the method, which only logs.
        ' The unload call on the success path is then skipped.
        On Error GoTo SytavexPersonal_Page_Init_Error
        ' Each include object's page setup runs in creation order before any output is written.
        ASPX_CONST.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_VERSION.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_MD5.SytavexPersonal_Page_Init()
        ASPX_INCLUDE_FUNCTION.SytavexPersonal_Page_Init()
        ' From here to the opening body tag, the page head and its stylesheet are written as
        ' decoded strings mixed with a few literal lines. Output order is page order, so moving or
        ' inserting a write shifts the markup.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABoAHQAbQBsAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABoAGUAYQBkAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABtAGUAdIRoNGZDoUT7RLUHjDFjVUQAhLT3TOoQgaJ1UKFAAiQiKT0TzNKhPY0UbYKnUDKSsLMiZJRKDiThPOHKzdVwSCVJILLtDVPWEIKeKILYJQQ6ZAIMMwLyEPTGlGBoNUpWPnBoSURAcmSgBBPBqZD7JIuFTkYiLLHOFSSaZUWSRrZLLM=="))
        ' An empty write adds nothing to the response; the same holds for every Response.Write("")
        ' in this class.
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAHQAeQBsAGUAIAB0AHkAcABlAD0AIgB0AGUAeAB0AC8AYwBzAHMAIgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAhAC0ALQANAA=="))
        ' One of the few literal CSS lines, ending in vbNewLine to match the line breaks that the
        ' decoded lines supply.
        Response.Write("    body { " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAjADYANgA2ADYANgA2ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ADEAMQBwAHgADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write("  " & vbNewLine)
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write("    body, td, textarea { " & vbNewLine)
        ' The same decoded string is written again at the same point in the pre and td/textarea
        ' blocks below, so editing it here does not change those copies.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAATXScAO6LvjW4VM4QUpAcJJ5XtDKdHAzFWmGkRVSGpwXdLEOZNIHlDU4BXWCvQEQFQMRzDWsORAHqXDoFLWFqKASUzQN8YYWSzNKgGZNETYTfLMGJvmDlSZ7FhjTcZUCBISFaOOoMApP2QD8K"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADAAMAAwADAAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAyAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBpAG4AcAB1AHQAZABhAHQAYQAgAHsADQA="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjAGQAZABkAGQAZABkADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IABmAG8AbgB0AC0AcwBpAHoAZQA6ADEAMQAuADUAIABmAG8AbgB0AC0AdwBlAGkAZwBoAHQAOgAgAGIAbwBsAGQAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADAAMAAwADAAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("cAByAGUAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAATXScAO6LvjW4VM4QUpAcJJ5XtDKdHAzFWmGkRVSGpwXdLEOZNIHlDU4BXWCvQEQFQMRzDWsORAHqXDoFLWFqKASUzQN8YYWSzNKgGZNETYTfLMGJvmDlSZ7FhjTcZUCBISFaOOoMApP2QD8K"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADAAMAAwADAAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAyAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("dABkACwAIAB0AGUAeAB0AGEAcgBlAGEAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADAAMAAwADAAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAxAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAATXScAO6LvjW4VM4QUpAcJJ5XtDKdHAzFWmGkRVSGpwXdLEOZNIHlDU4BXWCvQEQFQMRzDWsORAHqXDoFLWFqKASUzQN8YYWSzNKgGZNETYTfLMGJvmDlSZ7FhjTcZUCBISFaOOoMApP2QD8K"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("bABpACAAewANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABsAGkAcwB0AC0AcwB0AHkAbABlAC0AdAB5AHAAZQA6ACAAYwBpAHIAYwBsAGUAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAxAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBlAHIAcgBvAHIAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AdwBlAGkAZwBoAHQAOgAgAG4AbwByAG0AYQBsADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAZgBmADAAMAAwADAAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAxAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgB0AGEAYgBsAGUAYgBvAHIAZABlAHIAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjAGQAOABkAGIAZAA3ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAG8AcgBkAGUAcgAtAHQAbwBwADoAIAAxAHAAeAAgAHMAbwBsAGkAZAAgACMAYgBiAGIAYgBiAGIAOwANAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAFMCTFKqLE7PpqAtXHQSvfBpLGKXfqC9ILQSldDhAZkQQUKkMGLKbNCgEAMDitCyLVaGHZQeDFGGVvKhPLjCLyB8YCJLDrTNSV=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAG8AcgBkAGUAcgAtAGwAZQBmAHQAOgAgADEAcAB4ACAAcwBvAGwAaQBkACAAIwBiAGIAYgBiAGIAYgA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBzAGUAdAB1AHAAaABlAGEAZABlAHIAIAB7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjADQANQA0ADUANAA1ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQA0AHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AdwBlAGkAZwBoAHQAOgAgAGIAbwBsAGQAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAZgBmAGYAZgBmAGYAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBzAGUAdAB1AHAAYgBvAGQAeQAgAHsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIABiAHUAdAB0AG8AbgBmAGEAYwBlADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("YQAsACAAYQAuAGwAaQBuAGsALAAgAGEALgB2AGkAcwBpAHQAZQBkACAAewANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADMAMwA2ADYAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(".copyright { ;  " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAMAAwADMAMwA2ADYAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAxAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgB0AG8AcABoAGUAYQBkAGUAcgAgAHsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjADMAMwA2ADYAOQA5ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABwAGEAZABkAGkAbgBnADoAIAAzAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AdwBlAGkAZwBoAHQAOgAgAGIAbwBsAGQAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABjAG8AbABvAHIAOgAgACMAZgBmAGYAZgBmAGYAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBoAGUAYQBkAGUAcgBfAGIAbwB4ACAAewANAA=="))
        Response.Write(" " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABwAGEAZABkAGkAbgBnADoAIAAxADUAcAB4ACAAMQAwAHAAeAAgADEAMABwAHgAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABoAGUAaQBnAGgAdAA6ACAANAAwAHAAeAA7AA0A"))
        Response.Write(" " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBoAGUAYQBkAGUAcgBfAGIAbwB4ADEAIAB7AA0A"))
        Response.Write("     " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABwAGEAZABkAGkAbgBnADoAIAAxADUAcAB4ACAAMQAwAHAAeAAgADEAMABwAHgAOwANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABoAGUAaQBnAGgAdAA6ACAAMQAyAHAAeAA7AA0A"))
        Response.Write("     " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write("  " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjAGQANABkADAAYwA4ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABwAGEAZABkAGkAbgBnADoAIAAxADAAcAB4ADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(" " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAGEAYwBrAGcAcgBvAHUAbgBkAC0AYwBvAGwAbwByADoAIAAjADgAMAA4ADAAOAAwADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LgBzAGUAYwBvAG4AZABoAHIAIAB7AA0A"))
        Response.Write("     " & vbNewLine)
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("aQBuAHAAdQB0ACwAIAB0AGUAeAB0AGEAcgBlAGEALAAgAGIAdQB0AHQAbwBuACwAIABzAGUAbABlAGMAdAAgAHsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABmAG8AbgB0AC0AcwBpAHoAZQA6ACAAMQAyAHAAeAA7AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIABiAG8AcgBkAGUAcgAtAHcAaQBkAHQAaAA6ADEAcAB4AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("fQANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("LQAtAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHMAdAB5AGwAZQA+AA0A"))
        Response.Write("")
        ' Last write of the head section. Every step's output follows this line, inside the body.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PABiAG8AZAB5ACAAdABvAHAAbQBhAHIAZwBpAG4APQAiADMAMAAiAD4ADQA="))
        ' Request's default indexer searches QueryString, Form, Cookies and ServerVariables, so
        ' the step can come from either a link or a posted field.
        steps = Request("steps")
        ' A missing or empty value, as judged by NormalizeValue against NothingMarker.Value,
        ' starts the wizard at step1.
        If VbHelpers.NormalizeValue(steps) = VbHelpers.NothingMarker.Value Then
            steps = "step1"
        End If

        ' Late-bound Select on the request value. Example: "step3" with session markers step1 and
        ' step2 present renders step3. With only step1 present, the session is abandoned and a
        ' redirect is issued instead.
        Select Case steps
            Case "step1"
                ' Every step stores its own marker in the session before rendering. Later steps
                ' require all earlier markers, so the steps must be visited in order within one
                ' session.
                Session("step1") = "step1"
                step1()
            Case "step2"
                ' ToCleanString turns the session entry, which is Nothing if never set, into a
                ' string that can be compared with the marker text.
                If VbHelpers.ToCleanString(Session("step1")) = "step1" Then
                    Session("step2") = "step2"
                    step2()
                Else
                    ' Abandoning the session clears all markers, so after this the wizard can only
                    ' restart at step1.
                    Session.Abandon()
                    Response.Write("")
                    VbHelpers.RedirectTo("")
                End If
            Case "step3"
                ' Uses And rather than AndAlso, so every session lookup is evaluated even when an
                ' earlier one has already failed. Both markers are required.
                If VbHelpers.ToCleanString(Session("step1")) = "step1" And VbHelpers.ToCleanString(Session("step2")) = "step2" Then
                    Session("step3") = "step3"
                    step3()
                Else
                    Session.Abandon()
                    Response.Write("")
                    VbHelpers.RedirectTo("")
                End If
            Case "step4"
                ' The final step needs all three earlier markers; a visit that skipped any of them
                ' falls to the Else branch.
                If VbHelpers.ToCleanString(Session("step1")) = "step1" And VbHelpers.ToCleanString(Session("step2")) = "step2" And _
                    VbHelpers.ToCleanString(Session("step3")) = "step3" Then
                    Session("step4") = "step4"
                    step4()
                Else
                    Session.Abandon()
                    Response.Write("")
                    VbHelpers.RedirectTo("")
                End If
            ' Any other value, such as "step5", abandons the session. Unlike the branches above,
            ' no redirect is issued, so the page still ends with the footer writes below.
            Case Else
                Session.Abandon()
                Response.Write("")
        End Select

        ' Footer writes run after whichever step rendered, unless that step ended the response
        ' itself.
        Response.Write(Chr(13) & Chr(10))
        Response.Write("")
        Response.Write("" & vbNewLine)
        ' The include objects are released only on the success path; the error label below does
        ' not do it.
        SytavexPersonal_UnloadIncludeFiles()
        ' Prevents falling through into the error label.
        Exit Sub
SytavexPersonal_Page_Init_Error:
        ' Only the error description is logged; the partly written page is left as it is.
        VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

    ''' <summary>
    ''' Renders the first wizard screen from decoded markup, with the software version and the
    ''' Chr-built text inserted. It reads no input and changes no state beyond what Page_Init
    ''' already did.
    ''' </summary>
    Public Sub step1()
        On Error GoTo Err_Hand
        ' The same decoded leading string starts step1, step2 and step3.
        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        ' This decoded opening string, and the one two lines below, are identical in step1, step2
        ' and step3, so the three screens share their outer layout.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAB0AGEAYgBsASJRSEH2KLjGFOE5ELlLXFPnDDJJEQDjHVCWQWGnKJ4AqeZbWYEIepO5GQLQMOWsVVKWHJFhMBqRIyRlTF2XSsTvVOQCnyV4MYGBmbCdZZBUFlXeLCkQsUXhAOQBVCBkKMgAzfEeGF0FUlEjPCCJVFUfDQXNbJTpHBOEdBLsEHGNzUAePXcTNPZzUHFRLkKyLUYGyIUmRDYLciP3AGLSnXDdJTJBdJToEKAQoaLkGCVHJRZzXNFNOxPAZQ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA3OEKUHPJbWIKVyHIhCEPXtzU5SYDBtwBjRBJMfUWtOPFUwtAtIDnJWfZ+UMpLPQEvWRQTTHZuLClSHWMnUDFJBVWeOYGWbiTbQAvQKMGpGSZHMIJwXRRUBsPoJO1ZIiHwLONDKkRjUW7JVcKoMPTLUgJKS9mBCL7wWiK/3LinfiF7+0pmnumedPyAWEbcBUOyABSSdSA8RN8RTDL="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAEANRoLCPUDHLuSAqNknGfMBIKhXHlXITOdyJ2ELOVmDWrFUXGKUAzSJXBGwIfNP7VdHBbIS3MTDSoOFCPqoIqRL1UKzM+NUosmNa9wl2qRVPpZIMCrLEsIB7NevQpHS2FKPTgXUSGKEViHI2ZKBD="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgAChXAF/LWYlbxYgLeo9eTVIM//eLqGDUTsZ+BZb7iwtOYpf0iw5mAjA8AC8AZABpAHYAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPABkAGkAdgAgAGMAbABhAHMAcwA9ACIAaQBuAHMAdABhAGwAbABfAGIAbwB4ACIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIRUsDBJRQBKbQTxKdJUcEOKGfDNmBPGMwnRfWCRNiPZwXI1RTcVqWFNJUCHkMYXVYQIfKW7WvxNmRYUEkfD8KHBTPLYgBUDBYyThBGsRnCZmSXIAKIHsJSsXaqBzFU7XZfYtWMKAWJXsHUELfOFrZKMPHFQqBZBGfQJwLSjZUAEcJDZLDlH+XO9J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACLFOGRxEEOXNZKiQLRKRMP3QVPHCIP0VEgGWXE9UXnLIZWoWDPYMFNmGLKMriMxXHoSbAEoXY8ZXHQdJXKAuvIcWYRIEhK8QPbIpYJsKCMVjvXxVGFHWBQpWPxJqUYyEVuQXOQmFE6VAbTtRQRDUaIdBLETHwTkYKMXEDMuTOMQKSWnJPADSRQ3AIvBYZI8LAnVXGSsYIFTXBB3ZYWXNONhWEGKeGNePBpZrVJ9NIGIDtFpRSnNJuS+LCtUOqY8KRADMbSPUH=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AGQAIAB3AGkAZAB0AGgAPQAiADEAMAAiAD4APAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgZYGLPJCwDXFUMVZ1FLYVAHS5MRXVnAQvQHlUtsE2EKZWtKHrGMYQExW+CEhMNXHlDWFOUKYqCQEYmPUhXUPMFOQqJJYUPQIzIAbRLrVnRF8OdAQxIOQVGDWjCO3WrPGaEJBPUzNyMLSTYmQAPVOABqRCAXtPmOVzBXDAIvTfHQ2BIbFhHVVCyWJ6AVPQqDDaIIAUZRVuVZ5GOwN8IPUIeWJ2GAdLQBNaXU3VhvKhGERRfaT7XYNOxKM0RLONwCOxHFUVWHY2KPxFDMA1PEhAYQG1JMtGEcT5HADLZTKzJLfJAxPiMAwNLNPeEPoVvHZ0KAhIIoPbBTjPyIL0CHuJIBStBZAVNQUgBWFWzIIlNCkOPxLaPDWNsYAdKWFSNzE4PJAAReWABD=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGwAaQA+ANFTA170iw5mPAAvAGwAaQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AC8AYgA+ADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGYAbwBuAHQAIABjAG8AbABvAHIAPQAiAHIAZQBkACIAPgAia86Pf08odQ==") & Chr(-24144) & "" & Chr(-24143) & "")
        ' Str_Soft_Version is a shared property that reads _Include_Version.Str_Soft_Version, so
        ' it works without an include instance.
        Response.Write(Str_Soft_Version)
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAGYAbwBuAHQAPgA8AC8AZgBvAG4AdAA+ADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGwAaQA+AAt6j17LTs1+PAAvAGwAaQA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AC8AYgA+ADwAYgByACAALwA+AA0A"))
        ' Repeats the same Chr pair between two decoded strings.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAia86PqGCJW8WIf08odQ==") & Chr(-24144) & "" & Chr(-24143) & LicenseCheck.DecodeBase64Unicode("AjA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgHZKXGXJuBYSMKAZtZGTITHPlXXIUKZFZD3jASI6hVaV/9MsatxA8+1iorr5eBW6+c2iYIYu1PlnQeGnqCx8MrQDpwJe3TS2hRbU/5GqtlyX8+5yntnCn+8hyvoyQCVdPWwemsKXtBpGqR1DNJJ8SUV6cctstRI3dC6QrD66UarySoMZ9D1Go+hjXjStDx4DDU+9EZIfVsuqt/AVFSDZBmy9Dax7K/QFCCNbMXrKkOGHTOaA+GE2O"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgABEJATWjXHEFMWTfFWNNKQLnCDBRVLOkMHLQNIB3UShPhYA+WSrMhnnwko8rdFFwVp4kUEDpKzjUNOXkbofFQqIpDMbIFpUIQX=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AC8AYgA+ADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAD6VyxnTZFufxr/VwBpAG4AZABvAHcAcwAgADIAMAAwADAAylP0ZtiaSHIsZwz/SQBJAFMAIAA1AC4AMADKU/Rm2JpIcixnDP9TAFEATAAgAFMARQBSAFYARQBSACAANwAuADAAylP0ZtiaSHIsZwIwPABiAHIAIAAvAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAHANyUAEUERRmZDRXCBWqNNFXQVSsHUTNSOQaP1MMOARvdsz/QmEhYL5LRZZkIViQwrRuEZEGHIIoMKVBE/0KRLcLLtFoKJUZZsUqJZs/BrTSCThGDYDSGCQLJhPKTXNNRsWmAZJXDZZzLOSVWxH2TRGNrbLnDZ4MHdEGKE=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAB2UdZOvotufxr/L2UBY0EARABPAEQAQgAuAEMAbwBuAG4AZQBjAHQAaQBvAG4AATBGAFMATwABME0AaQBjAHIAbwBzAG8AZgB0AC4AWABNAEwASABUAFQAUAABMEEARABPAEQAQgAuAFMAdAByAGUAYQBtAEl7xH72Tgz/SQBFAIGJQmw1AC4ANQDKU+VOCk5IcixnAjA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgANXDDRMhCLFLOTNrHVRMCRBrAPOSZEOsPWDGDLL4IBgOgEJ+EPnRRoT+EV8G5MXmmtL6emj6Xn84nBpKfXkTBzDzUJIHYuM+MW0E"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAPABiAHIAIAAvAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAFvIYWFVDZwPXWIAPAeOCHKIPNiUHMVODHnOWWZERUvQFRPPwORB5eRb42ywZ2RyZPnFQMHvjDnTG5MSsT3LSDQVMGDGZZEOBZzZKPF6Y6ZRfqvYQfO/c1lZTPwYYAHneTuNTWRTeNxARvBkRA4QAEqbsOfOKGCDoEiDYkAhRL6HVxQZFtBGXmFJlCkKVPDBiW+KO2R"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAPABiAD4APABiAHIAIAAvAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAGIAPgA8AC8AbABpAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGwAaQA+AAt6j15IckNn8FgOZjwALwBsAGkAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AC8AYgA+ACAAPABiAHIAIAAvAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAITBnZRIAPHQeJISJHONrBNXHESRQS8aQSQ5sGgU/6QshzgV9+4ezhdQICQHwPIwZPRJsQZcFdoNtAQDFUWOpYDnEyBQ1XFORCoWtFI3SeqZ2TMyLZoMLDRlFFTCzAACBxbAdTXHGtgIyZO4PGaZiBLPIBLN5DHCDodQoOHBQzJH1YCMUFcRiHCnSAXIlJWbLFzX+KTdPUgMbGK4WtRXhZOGTgnEdXA1JqkZ1XNTETgEjWFVTPEFzENPOMFErQM8OY1JoU5D/7Q24MQ1TLxTrEE7GcON+JMnDHnAaVP6RMPApxhy1WY/SXsChZRQsEMNBDLCvVI0JFJV="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAABJWoPHGIPNDwQEZASHZmKQNSYKMiHUEIHERoI87OHNMlB8yAkZZdJbg/xukpW1ioENf0MmSGgTPsi4U6+v9cx4kRG9JXlMz/14pKXuAj5Q5XcMf4LnM5MHCYuhLlXT0LHtXPOJ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACAAIAA8AGIAcgAgAC8APgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACJAPOBdZCWBNHCuZHVAOPOqNDZMBNFWR4cxSV/Hxhk/FARpNFPTqLGfMPAYOkD1ICAOxLK2DWICyAY4EB9KWuR9VGvTocFvRZWTnOKqRT6HQnZbSF2OIoZkGR2SLjGcYV6NMaTkJEGRYPOkPWyZPHD5RF7WKlObKIZUgUYzTI7ShdYcQC5TwUE4FLCTeQI4FA3QQyQ2ACbUcgLdXTYKwTTjNC3EXoWeUF2VIgQiZR2PErJoCC8RSPNnIZXQCrO5EAZFrcOnKY4OSzBBGE=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAWyBAGEOMEhLXuNlLEmSOSRgHYlRYECeuLgJBXQpBSdMK8TAjCfRTLJVBSvQHYIPMZmKT1NbsOhRLQZdcW0VGCRWJGuTXPDClDiAVtBdSOiFNGMOSPpWRbTruAkQR8SRmJyQOWHFOFlJWJQrXOiKELPvSUmHLVJuXZtUPlAPHBiEARTMfS+HH1M"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAdZPHJGHLgKKPMHLOyYVWBGSL7QDGGPVV7LVnSWNL8HAzGOJViBPAWRFHkEJJGzjQzKMqAtjTmHPENNMBvWT1PivU7WSFLKUCpPTNOTAHtYUqJXZCiYJYJETByMNSBWDUzACHGnVNvWV4MnPGpAHBXltEfKD7AfHJ7NWTEsYC5TE0FXuU9AQjKxwBnYVLQcMXnFB7ZEaKzUR7LQmSpST1VAdVjPQ2YFVJ="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACYAbgBiAHMAcAA7ADwALwB0AGQAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACJXRQUuMCXICZTqZOAFHEQ1MFEQMaF4QITZhSX4NPPVRiKvVWYLrrPuUQ7ZXeOnIUcWnkTpFKZLlPKeNKXECTQrDPJOmVMjMSTJKORzLKzLVHRxFAoQyXM1YFxMKYTyNLjWCdW+EYgYdDRjKHzKQDEvWVJEEdU1EXZKEhMxMQGAaJRpEJvJJfSuGXMAPITfIFVEOiGoUVtOqTJeGCAKoOJ0GYMTQOUkHXFCENFcZXCFIQViMOKOJwC2PB4AWGFlXRXSJrQGUO=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACEHQZKlWNHCXTTkIJUWDWUgJSrNWHTcVEIPHJUtLLxMKLSaYALXOTBiYPJMOSHrQJ8WanFgAQfXxvAuRNGPphA4HDgKtZQfVV0AObChXAJTfKBcYEnNzRP9MBDYgCU9SIPJFjL4PTqLzKLmJAILrsObNFQPKVOiLAWKYkTtPGpGPGWwUOiOeID1II8KWvXpNWMGURA9NUrNWYI6KGeLCIAyMJSCCkNmQSNAjWR5ZL4VWpQxBL8ENIMlYDXEdKQ1KS9MLTUqHOYHNLB+DH5J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgANAA=="))
        ' A decoded block that closes the content table and then writes the right-aligned area
        ' that ends step1's screen.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAZABpAHYAIABhAGwAaQBnAG4APQAiAHIAaQBnAGgAdAAiAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgMPAPVWK7EFsLtlVvMSPHxXCzQLHOlMAcITRYJVWmWCDRoMWhSI0ZuKL8PXRSLZLfFN3JAyNjTGmWFkUtSS0IJdOmEGAWksPuIHRHQxVeARsEoYG7QOyWtaQiNL1AIYDkWQxTVzKiIB7YTlFnVAPQiJTcKM7NSSBfOSxVohYaUOEPWAUtMOjPHeNmNRQJuIB5LJ4TfxM0MDNAlIMnLL8PpaZ4CQEViRWnJQnWKuRiNWRDmCOgJOPNnyO6RUTRUrT3ZJBChFUnBJ5GHpGkIT5XRUNfQHJVTAMnTD8GITS4SRCGHtJ8BQENvFYiUN3VRwMzIGKHUAPaCQOZOMG8ZELLZCBPBy05mj6W/+a+7Y5EJ2EAMkPyLDXIAoIEQJ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAYWUUKGoCFLHLSXiXCAEFQYqGM3MApAjEWKLLhQdFH6EFnQeVZYIRpUpAW5HJxNfNVTHZsEvJY6IGyOjZLDRUtYrQDgTVeQtIIaMjeK+HA1C"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAGQAaQB2AD4APAAvAHQAZAA+AA0A"))
        Response.Write("")
        ' Closes the outer layout opened at the start of the method.
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAYQBiAGwAZQA+AA0A"))
        ' Keeps the normal path from reaching the error label.
        Exit Sub
Err_Hand:
        ' The "step1: " prefix tells log lines apart from those of the other steps. Output already
        ' written stays in the response.
        VbHelpers.AppendLogLine("step1: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renders the second wizard screen. It has the same opening as step1, then a long run of
    ''' decoded text lines with empty writes in between, and a closing block of decoded markup. It
    ''' reads no request input.
    ''' </summary>
    Public Sub step2()
        On Error GoTo Err_Hand
        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAB0AGEAYgBsASJRSEH2KLjGFOE5ELlLXFPnDDJJEQDjHVCWQWGnKJ4AqeZbWYEIepO5GQLQMOWsVVKWHJFhMBqRIyRlTF2XSsTvVOQCnyV4MYGBmbCdZZBUFlXeLCkQsUXhAOQBVCBkKMgAzfEeGF0FUlEjPCCJVFUfDQXNbJTpHBOEdBLsEHGNzUAePXcTNPZzUHFRLkKyLUYGyIUmRDYLciP3AGLSnXDdJTJBdJToEKAQoaLkGCVHJRZzXNFNOxPAZQ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA3OEKUHPJbWIKVyHIhCEPXtzU5SYDBtwBjRBJMfUWtOPFUwtAtIDnJWfZ+UMpLPQEvWRQTTHZuLClSHWMnUDFJBVWeOYGWbiTbQAvQKMGpGSZHMIJwXRRUBsPoJO1ZIiHwLONDKkRjUW7JVcKoMPTLUgJKS9mBCL7wWiK/3LinfiF7+0pmnumedPyAWEbcBUOyABSSdSA8RN8RTDL="))
        ' From here the decoded strings differ from step1's, while the layout strings around them
        ' match.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAUTKLkNPGXTIXzFAxHlxTbFWWYgJYhEQQDfmP1WKQUnEBrKJXBWUUsETEZSyWeDL0HrTKqCO1JFOO5JZWKIbKiu/MIk23DIRPcbR9gnTwlnHwrI78Gotj5AH1OChP+JZcEWeUoZRQBGoY+KG0Z"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAXAALYYbONJYMRJiZPfEcRUjO0roqCliRkk5c07TRcg/xRUBX2CIxc7PpgdNE87al3S4hUiqS01JvtgYBALPAEObQOPCwHR0MR8HZGU="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPABkAGkAdgAgAGMAbABhAHMAcwA9ACIAaQBuAHMAdABhAGwAbABfAGIAbwB4ACIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIRUsDBJRQBKbQTxKdJUcEOKGfDNmBPGMwnRfWCRNiPZwXI1RTcVqWFNJUCHkMYXVYQIfKW7WvxNmRYUEkfD8KHBTPLYgBUDBYyThBGsRnCZmSXIAKIHsJSsXaqBzFU7XZfYtWMKAWJXsHUELfOFrZKMPHFQqBZBGfQJwLSjZUAEcJDZLDlH+XO9J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACLFOGRxEEOXNZKiQLRKRMP3QVPHCIP0VEgGWXE9UXnLIZWoWDPYMFNmGLKMriMxXHoSbAEoXY8ZXHQdJXKAuvIcWYRIEhK8QPbIpYJsKCMVjvXxVGFHWBQpWPxJqUYyEVuQXOQmFE6VAbTtRQRDUaIdBLETHwTkYKMXEDMuTOMQKSWnJPADSRQ3AIvBYZI8LAnVXGSsYIFTXBB3ZYWXNONhWEGKeGNePBpZrVJ9NIGIDtFpRSnNJuS+LCtUOqY8KRADMbSPUH=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AGQAIAB3AGkAZAB0AGgAPQAiADEAMAAiAD4APAAvAHQAZAA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgRHWRATLeYQNUXJF1BXPKYYU3DKBMtLUgDJdKzlP7ZKTKqXQwWFKOOtD+FVpSMQBhLVAUCATlDRDUgSItZNITTFEvSRCOAOIzWEnUZlRvOP4DaABpPFATCCQpIL4MuPViQIJHUrYdLBQXRnMIYDSJFfKUKFdEgMKtDXABHpNtSG1DOgDzZZCDdNP9WCBHkBFfTDBTUNNbTK9OMdL0KLBSaNU4QJiFCXXmWJ9FekTcWRXOjpT9SEOPhHY8XALDrYHsWDASCFB6UOkXRVW1QYySHQP0YNlWZxX5KTZKVFDjHSbGRiKxFVhWGJFfFIyQaPN3SOpASaMzORvJrNR9GMkACKVhASOGMAApIAYStMAmSMyQMyFkYJYGiRYaXTYPCrPBID=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAhDERBRKBzBWRZPWAgAOCOSJLrONOYMML3NCZMnzSnRK3KLIYoAI1UCHMxVO4BtiV3SSUJWhIvJNjPylSeCC8EBnDlWUQAEgLtTUZRHCQcNFDTJpHGQEXAUiUAHfpEYR/StuS4ReG8tA0+c0/8HexWiYJUM9r+JXN8VdjX13VCV59LCzR5WQ7CPgVfVS8SjAM+NJnZRbDxRT6FRIP="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        ' Each decoded line in this run is written without any separator added by the code; any
        ' line breaks come from the decoded text itself.
        Response.Write(LicenseCheck.DecodeBase64Unicode("DmYBMH9PKHX0iw5mSXuHZWNoAjCIY0NnUX/ZeoxUKHU3Yp1P1WyrTgln5Ytvj/ZOhHZ/Tyh1Q2cM/51P1WwNAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("q04JZ0NTWlNRf9x+KFdAYn9i+ouEdg1noVIfZ1CWhVHQY5tPhHaJW8WIATBHU6d+jFSAYi9nL2UBYw1noVICMA0A"))
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("KVIWYgWA5U52UdZOYl8PX9uPTIhsj6mLFmLQY5tPKVIodQIwDQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("CU4BMIhjQ2codTdi5WIJZ3ZR+3zffoVRaFHokBpPWFREjZllATBGVcFURI2ZZQEwootVU0SNmWXKU/h2c1ENAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("4U9vYIR2QGIJZ0NnDP92Xuxyy3p/YsViDk52UYR2+HZzUdVsi19JTqFSAjANAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("bVEBMA1Ol18GXABO/U5GVRpOiGNDZ4lbxYiOTg1ODFQgAEkAUAAgAIR2dl4UTg1OKFcMVABOO07fVw1UC06Edg1nDQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("oVJoVnp69JUKTgz/X04NTpdfKFcMVABOIABJAFAAIAAWYgxUAE7fVw1UC04GXABO/U6IY0NniVvFiDpOJE4qTuVODQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("Ck6EdvdiHY1/Tyh1AjANAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("a1EBMLiL71Nvj/ZOhHaAYi9nL2UBYy9mB2MoVyxnT1Oui0BiuIvvU4R2gGIvZy9lAWN0XlCWhVH5W7iL71MNAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("gGIvZy9lAWOEdoVRuVt2Xg1OBVPsYohjQ2codTdi4FY6TuqBq44Al4GJDICBiUJsA4x0ZQEwnligUhZiBYANAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("AE4qTsxTuWX9kAxUD2GEdmWIRVFPU66LAjANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("XU4BMIhjQ2dvj/ZOhHZHU6d+Gv9HU6d+TVKIY0NnlF4HWf1OcGVuYwz/R1OnfsePC3otTiCQEGKEdohjQ2cNAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("DU5/YsViI437TgIwDQA="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("ApCUXuqBq44Al4GJDIA5ZduPhHZvj/ZOAjCCWZxnOk6IY0NnKHU3YkBi249MiIR22Y/NeTll24+JbcpTMFINAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("dlGnTsFUlWI+ZQJeOlcWYriL71PZfix7CU65ZYR2GE9IUdZTDYJDZwIwDQA="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("0GObTy9VAE6EduOJypGMVJhbuWX3Tu52aIgCMENTWlNRf9x+5WIJZyhXDU6LTkhRGpDld4R2xWC1UQtODP8NAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("hHawZYhjQ2codTdiH3VIZQIwDQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("QVMJTgEwqGDFX3uYRVEGUoZO44l/Tyh1LGdvj/ZOhHYodRSQjFTOmGmWAjBBUwZSxV+BifZlDP9DU1pTUX8NAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("aFGEdoxUSXsMVIR21WyLX0hlm1ICMKhgAE7mZQBfy1mJW8WIQ1NaU1F/3H5vj/ZODP9zU6uIxok6ToxbaFENAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("c1EjjftOhHZDZ5tSAjANAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("QGKriLiL71OEdkNnKVIGXKuINmXeVgIwDQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("+Vvdj81TZGuIY0NnT1Oui0yIOk6EdipOuk4BMNVsuk4WYnZRg1vEfsd+DP/FX3uYy3pzU1xQYmt2UUyIOk4NAA=="))
        Response.Write("")
        Response.Write("")
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("Q1NaU1F/3H7dT1l1+Vtka09TrouEdgBnyH7jicqRQ2cM//tOVU/Zerlwf08odSxnb4/2ThlSaIg6ediepIsNAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("pWPXU2RrT1OuiwIwDQA="))
        ' Decoded closing markup for the text block above.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA8AC8AcAByAGUAPgANAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAYgByACAALwA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAYgByACAALwA+AA0A"))
        ' Same decoded strings as the block near the end of step1, so both screens end with the
        ' same table structure before their own closing part.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAWyBAGEOMEhLXuNlLEmSOSRgHYlRYECeuLgJBXQpBSdMK8TAjCfRTLJVBSvQHYIPMZmKT1NbsOhRLQZdcW0VGCRWJGuTXPDClDiAVtBdSOiFNGMOSPpWRbTruAkQR8SRmJyQOWHFOFlJWJQrXOiKELPvSUmHLVJuXZtUPlAPHBiEARTMfS+HH1M"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAdZPHJGHLgKKPMHLOyYVWBGSL7QDGGPVV7LVnSWNL8HAzGOJViBPAWRFHkEJJGzjQzKMqAtjTmHPENNMBvWT1PivU7WSFLKUCpPTNOTAHtYUqJXZCiYJYJETByMNSBWDUzACHGnVNvWV4MnPGpAHBXltEfKD7AfHJ7NWTEsYC5TE0FXuU9AQjKxwBnYVLQcMXnFB7ZEaKzUR7LQmSpST1VAdVjPQ2YFVJ="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgACYAbgBiAHMAcAA7ADwALwB0AGQAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACJXRQUuMCXICZTqZOAFHEQ1MFEQMaF4QITZhSX4NPPVRiKvVWYLrrPuUQ7ZXeOnIUcWnkTpFKZLlPKeNKXECTQrDPJOmVMjMSTJKORzLKzLVHRxFAoQyXM1YFxMKYTyNLjWCdW+EYgYdDRjKHzKQDEvWVJEEdU1EXZKEhMxMQGAaJRpEJvJJfSuGXMAPITfIFVEOiGoUVtOqTJeGCAKoOJ0GYMTQOUkHXFCENFcZXCFIQViMOKOJwC2PB4AWGFlXRXSJrQGUO=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACEHQZKlWNHCXTTkIJUWDWUgJSrNWHTcVEIPHJUtLLxMKLSaYALXOTBiYPJMOSHrQJ8WanFgAQfXxvAuRNGPphA4HDgKtZQfVV0AObChXAJTfKBcYEnNzRP9MBDYgCU9SIPJFjL4PTqLzKLmJAILrsObNFQPKVOiLAWKYkTtPGpGPGWwUOiOeID1II8KWvXpNWMGURA9NUrNWYI6KGeLCIAyMJSCCkNmQSNAjWR5ZL4VWpQxBL8ENIMlYDXEdKQ1KS9MLTUqHOYHNLB+DH5J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwB0AGEAYgBsAGUAPgANAA=="))
        ' Decoded markup that opens the area holding this screen's final controls.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwAZgBvAHIAbQAgAG4AYQBtAGUAPQAiAHMAZAAiAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AGQAaQB2ACAAYQBsAGkAZwBuAD0AIgByAGkAZwBoAHQAIgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAZTZJlAXEJEDIdXAQHGENfWT0CxMS6FLGZPILjBYAHPMUmESZCRcPeAOHVgCVvTZWIXQTjBXLRJBKuTWiNwgWpHZYHufOmYS2XPGZ5JCJPybJfAVUKxZHEUYSOCnPlEOSXpZWcEQASTiSqCNAAHuCpSUDLQSDwHY6GhyQHXVzXbUQxWYjYXRJyWMLEonTjLGSWlESiEQ3CfDDzNDZSRDSkKM0QEVD1AXFKFcD6CDXAcGFhQM1QWaAzDDwXbiVeTUFMvTWaEYTRECG4VQYPaJEhYAVDYpTTFS=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgAAHPEGRkCTEDZKGePEXUEMExCFXLKTHlWGHXCkQrXXlRIWYxXZ8YivO9EXdBNlCoXL0CDT4nM7yQM9FerenNIvGcZOSRVoMzAJgZHaSCNV=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAJgBuAGIAcwBwADsAJgBuAGIAcwBwADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACOVCSYqAMHIYIEzPNUENCSqMS1DaAB7UPLTMEUcCGEGHGRpQTDOEkMuFSTBkHJqPTXXGNHhDLOKBFLdXCvKirSoWLUIqpBnDZ8KQVB9KXEJmgUlHDECgMOHOIUYVvPuPOLGgQAqGTKQjjZqEFKJqOKsMISWcyE2UEMKVKQkEQSFuUUuWUPZlgQ4PA9TddXsZF5MzkGyOXaUpQRGTMNMaEC2RN3YxjMlNKMNcNLpQKEHKfQsOJCBRDL1WECZJXJfTSLAFUBdKR3RZPH="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACZLHWDcPZKFDPDmAFHQUGOnYKUIRPSqGLKMPzChRSyBDSAzRQ2MbuK8CQITZPNmMV5VxVrzFgKy16PYKEw+2Q6YU7RSDMDfCVwTABRgXKQOhDJ+DZ9O"))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAACFSvJHSRQDLuGPSHTERxJW1VcIN1HEBCPUI2DJvByJZcQF4XInQiQUJAtKM9DD1VxaZlKOHKUmMlXCOZupMyPP6FKzSmXZCKwUD2XF6DktHlJFMFhmNpAInDcNDvFW8LDxARKjFGLSpkCZPYbeLrMCHNsXSrMTSPvjX5JBCAjoBbBUZRCMGhEBJJxdWiUZLVxJV6JBvMwSRsDEARjhY1WJ8ZqZSvJQALZMH7OEiDmrVjOD7EKhUqRY2BxrN3XHSZkGPuKM7VCNMpVZUIiNO/PRMTtFDrPYEPquD6OOMQcVHfRHDKWZYgKEFVJlWPBU=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAJgBuAGIAcwBwADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgAPNMHOIjHUJPWCOjQK5XqXX4ERPKUKF9KJqTjEArTI2VZaPeFGCXnVV6KC2XeiYkXSEECnIuCFFKjdKeBR8NKkZwDIAZeQZ2QD9ByuIoQBOHrjGoLKMNhJBkHFZAysC4LZWUvnOxZBTHTQUrDEVNnkEmRPIQyIW4VYuNqKLpTVWPuiF4SQ0CwTZkXRKNJIZ5GPoCnoUiON3BJbOfCJ8RpfV4QNICbKFjZQ3GSTThTZXUnVW/FIBEaPArJBHPeaV7JMRUgJHnFEFEVwTkUPFNANPgNMIWoBGaFR7EJfZrCLTQmUG8KQOZaUJ1PGHMoaAjUEvBSCM6JEMUaCO6CGJMFLQlBZsGQK1cgqXZIKBcFIcSzjEaVCAPwDCjMXGWLqMIYS=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AZABpAHYAPgANAA=="))
        ' Decoded closing tags for the controls area, written in reverse order of the opening
        ' writes above.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwBmAG8AcgBtAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAGQAaQB2AD4APAAvAHQAZAA+AA0A"))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAYQBiAGwAZQA+AA0A"))
        Exit Sub
Err_Hand:
        ' Logs with a "step2: " prefix. Output already sent for this screen stays as it is.
        VbHelpers.AppendLogLine("step2: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Renders the third wizard screen. It has the shared opening, then a series of decoded table
    ''' rows and a closing controls block. It reads no input; the values entered here are read later
    ''' by step4.
    ''' </summary>
    Public Sub step3()
        On Error GoTo Err_Hand
        Response.Write(LicenseCheck.DecodeBase64Unicode("DQAKAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAB0AGEAYgBsASJRSEH2KLjGFOE5ELlLXFPnDDJJEQDjHVCWQWGnKJ4AqeZbWYEIepO5GQLQMOWsVVKWHJFhMBqRIyRlTF2XSsTvVOQCnyV4MYGBmbCdZZBUFlXeLCkQsUXhAOQBVCBkKMgAzfEeGF0FUlEjPCCJVFUfDQXNbJTpHBOEdBLsEHGNzUAePXcTNPZzUHFRLkKyLUYGyIUmRDYLciP3AGLSnXDdJTJBdJToEKAQoaLkGCVHJRZzXNFNOxPAZQ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgADwAdAByAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAA3OEKUHPJbWIKVyHIhCEPXtzU5SYDBtwBjRBJMfUWtOPFUwtAtIDnJWfZ+UMpLPQEvWRQTTHZuLClSHWMnUDFJBVWeOYGWbiTbQAvQKMGpGSZHMIJwXRRUBsPoJO1ZIiHwLONDKkRjUW7JVcKoMPTLUgJKS9mBCL7wWiK/3LinfiF7+0pmnumedPyAWEbcBUOyABSSdSA8RN8RTDL="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAABSSxRSJHIEMzIZqNpyUwGKYUgRZsDOANddS8LRUNfPQqMKNCSMKlWIUZTkFiPD3ChGOyEWCYBtL2XENXnTBmWB0IhuLlGW8Hu0/6GpmTtJBGF1XierxplqmNPhEwXLEAkbKvII2KGtK+BVwVGpRdEZSDBkO+XC2O"))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPABkAGkAdgAgAGMAbABhAHMAcwA9ACIAaQBuAHMAdABhAGwAbABfAGIAbwB4ACIAPgANAA=="))
        ' The decoded row strings from here alternate with shared row-opening and row-closing
        ' strings, so each row is written as open, content and close.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAhLPHSVEYfLFoOWqZqLWIRkUSsHMVYNdL1PArEcxHtJA0XDfZqEL3SnnA0ACHMuXRxPA5MIGWoJPVIcLL/YTEKsMPaVQRDywJ5ZEQXvZYiTQZOTHKgOSCDrVHpJWZYaACeSLHGWOXdESASkwJvRZKIWaLwPC8BMOTvPMYGLMUaLJlPozCpVGTIMRNoHQmNfKAhWRAFEBJnDGZFNmDXGQ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAoOLCNSNZoKVBMBFG0JCAUWXBfGAcNZJHsYOeWeHZbYOWLsVF3HIOVTXE6SOYIBsYgCYWBzwCgJEQSSCBcEH2ZPiJlBPJIFUNlJGMDcASuLESKlTEpUIFXsKGmCJqLPEYoEFFJCeMpMJPWIBOtIAzPoVAuLUSAVKTkRJ8ROdX7VPTJSBRcHTZJydVxCNsKeCFpPB0CMSHbMFLRmfFlFKHLUjJTGC=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AHIAIABoAGUAaQBnAGgAdAA9ACIAMgA4ACIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACACEVCcIHUNZGAmDEWKSWPuPECVRAEpHDaHfYBoPJENWNBqXVbOQgVdMX8ROzQwKUxUWeHjWSBDOkGkHWdOjVIpAYLKuWK9AQVSQgAhWLFWJeU+YQW9PqWVMFa4G1HCGLx/ZOHxLLKFRIY+XF0E"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIGHoCJQDCOPfJMGKDECfMKRFYJClKLlLcWFoME0JCDZiUN0SpWJ7QSYBYHNrKKLUbZEhNO0JPnSODGESdSEuHJ2FmIWiGUPHoqOnCLJOsmUsKBxGvKIhTX2GLhSkJETHqcE5AJnEtHBqGY7JLvX1XShSDQO4BRwFKrQrJFGEZAXrID9URAV="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgADwALwB0AGQAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AHIAIABoAGUAaQBnAGgAdAA9ACIAMgA4ACIAPgANAA=="))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAdPPLAMFGvKCFAEOUyJTYFUZWnMSkKiXSpOA7QVTThXC6VmTP4GYKCSEUvKRYHnARkYD9EUuMWGJQNoCRzXO4QcXXkVDDQhsDuQEQWdoIeGBbLxUOaKP5USbNhNYOUvSI9VMFAKBN6QXZTcOIdPPAVmtZ4DN8HijSjYGOKKDKePHPDuLTiPEIUGWCcVEiLrEGhDRRLcZD1TUNHSfAtSNJAOnRUWI=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgADwALwB0AGQAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AHIAIABoAGUAaQBnAGgAdAA9ACIAMgA4ACIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACMEVHKeAOEVUSGbOBKTULUzERWIUYYbPDgFxRVoNZTURYXuYLsBMhYvYV0MKlStREwSJhNgKMGXUaV+YM3NUOjrqdT7NYRKMfO7Fl52WI3RlHCzDP1DQJM="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAdLEDNMKJfTJSUUPZyRPUSYCItPFbYpMDjHR1MFPKsMO7EdPV1KTGQCYMcRRTHmJEnSD2QOnEURARYrYAfIM2EwALzLZUYfnCuGWXRUJD1OTCAmQX2JQJAZIKzGHZPMLB3ZMiCuHYmAN8JArHbCRPQvxFlRWgYfmUbUDGICjBoOJMZlHJ6YMkFCEK9RUZEeiBpBFLJuEAgYElYOPZgQAZUQtB+OQ6J"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAIAAgADwALwB0AGQAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        ' The same decoded closing string appears twice in this method, once after each of its two
        ' tables.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdABhAGIAbABlAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAUrHPYSGPQcEZNZWNN6FKNSLHBjRDnVASXlMXpYqWAeWDHPaDB2DJYBRBBlOYYFAZDzAKOMWaXkNEUKBUQfBILBANDqTFKILeVqZJLUGKVhTFgYmDGsEHPGDDXnDY3DIpM0RFGMMgAcKGVDJtMvPWyIwTQbLHIXJCNrDArFafPcBW8MSlHmHSLEKiJXBJ=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAB0AHIAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgAJHNALZjYCBVXJCtPDXUSXSsJDkUjBXdOXRNltWaIVVMcYJvES5ONpV8RAYCJkVfEN6UdiC0HUDPCUPnZV2PAuYtQO8NwtEcFBXErPWyVGBUVmVhYRQSmcVnYX6TUpA0IRFDinAoGYdNxjTgQGuWsdTfBM0MEaK+TAtQtYS3KUTLZwLuED8OzhO4PZrMJwFDNSuCETUqAQZNihMiCIOTutJyGQ5YKvZbNUUBcyPsGJABhZX5XAxZJgE9RGHPAuNGNI=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACHTQATkTUCTXUFuYQJSSQHgWUoMtBOyOZ9PHHOlLUgCtkAgIUTWgLWnMICIgrG7TZFRMjWhKQVWicO1ZDfVobNnHZUPjcQ2CTvUyKAzLO1BGjGxBVKCfDZiLVeOiUH6ETFVnPL2RQOPOjW0XZzJeNHtZDNYsmAqCYYLYGFwZSPBFeNlYQuYCQBiNWbItVI6NU5FMwJsRGFHYCW6AAcUMHN3ISwCVJEaBUKKEpVrYHAHyDG8YY5RHcYnCY1VYWLkCEWQsYS4DH0THFO="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACRPODWbORBYIAUxXSLIANVgQECBTID1SGTJiIH0SLBUDoUgNFKQdeClAB0CVfQoAGMMJdPnCG0GBDDdBMXSDgQgFWBArKA7EKhBOHO4KMXNaDTzNPoQNcBcLKKYDqCeMUUCqTKqJQ5RWWSgIX7PKlIvFXWBbbNzOA8OXaKqYBKQOCJhBTZMpICgVDmOaSW7KOHPDOLdBFOOpfRrFFSTeNPnMC8ITkZjLKSYOXIvKGaDlLU9JNEHIeL+ZAcWGbElNPwRwuZ+QEdMNjT8REOQTnTUIA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAPAAvAHQAcgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AdABhAGIAbABlAD4ADQA="))
        ' Decoded markup that opens the right-aligned controls area, as in step2.
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AGQAaQB2ACAAYQBsAGkAZwBuAD0AIgByAGkAZwBoAHQAIgA+AA0A"))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAMDIuWHAFNIYlRIWXLYSeUG9YdRB8OUZHUNC5CSpOdBLdOV5EZhAwHGUOeUA1NY4KcqUdGLTSCtFyKOUDkzEqGA6ESzBfMSFOzQC4UM1YczAwRUFNdkIqVYiNkSNbUD2QMqFZKaUVXBmsEMOVvcTwLEHXfMLxEOLYyiB5FUFRxbQpRPTFJVIjHQHDwdJaIDWRwEF7HIeQnKMeRARYpfC4UP7ReUUxGVIGGLZ8BMaYkoFgVL1IPhSxOV8JhbP7HKUWuTTrOF7IEQWuZDASmHD/USSHaRZuHSHQveR8ZUFRsGFqMGDFEaQbFNINZsTMUF=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAAgACAAJgBuAGIAcwBwADsADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIALnBCWCMGCtPFWDAUSvDCRBZLCkKH3SmBH2CFNOEVX1ZFcJaTMuEY7YIvVkXWWTNuSdLRrMbYHmAPYNDqOgFTQUceIeLV7SJzKgHFOLxCU5SI4FlgIrXHJVBFTmFTHCxNLyBM3MIzJjRPRFjKK6OTUXeQF1FPSSajZaKAlCECA2JCVHvUR2YUYVKXExVLcMVJ3qsgXRJiXJYV=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAZeUGRZAEBkFNCBMHTnUZCSBFHfGJ1TdCD1FYUJFOQkKJCSvEZwZS9JQgHvTD1ErfM8LWYTaLPgTQJWOTP6MXeNsYWeHW0PJxSzMWcGNQHyCIEObfQpREMFvNAqCH0AHuZkBF9ZxcC2JBAVqRNtQLFJRJX7RPJTuKO4WSZILEGcYENTfHGjOKrBgrGyNJGATeHQBU=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgACAAIAA8AC8AZABpAHYAPgANAA=="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAIAAgADwALwBmAG8AcgBtAD4ADQA="))
        Response.Write(LicenseCheck.DecodeBase64Unicode("IAAgACAAIAAgACAAPAAvAGQAaQB2AD4APAAvAHQAZAA+AA0A"))
        Response.Write("")
        Response.Write(LicenseCheck.DecodeBase64Unicode("PAAvAHQAYQBiAGwAZQA+AA0A"))
        Exit Sub
Err_Hand:
        ' Logs with a "step3: " prefix.
        VbHelpers.AppendLogLine("step3: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Processes the final submission. It validates the administrator fields, stores the user name
    ''' and hashed password in the first Admin row, deletes installer files and folders, writes a
    ''' decoded closing message and ends the response. Every failed check writes a script alert that
    ''' goes back in history and ends the response.
    ''' </summary>
    Public Sub step4()
        On Error GoTo Err_Hand
        ' Late-bound locals for the connection, its string, the file system object and the
        ' recordset.
        Dim conn As Object
        Dim ConnStr As Object
        Dim fso As Object
        Dim admin As Object
        ' All work happens only when SafeString yields an empty string for the "install" form
        ' field; otherwise the method does nothing.
        If VbHelpers.SafeString(Request.Form("install")) = "" Then
            If VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMA"))) = VbHelpers.NothingMarker.Value Or VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMAYwA="))) = VbHelpers.NothingMarker.Value Then
                Response.Write("<script>alert('用户名和密码不允许使用Admin，且不能为空');window.location='Javascript:history.back()';</script>")
                ' Response.End stops the request here, so none of the later checks, nor the
                ' database write, run for this submission.
                Response.End()
            End If
            If VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHUAcwBlAHIA"))) = "admin" Or VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMAYwA="))) = "admin" Or _
                VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHUAcwBlAHIA"))) = "admin888" Or VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMAYwA="))) = "admin888" Then
                Response.Write("<script>alert('密码不允许使用admin或admin888，等简单字符，请使用复杂密码！');window.location='Javascript:history.back()';</script>")
                Response.End()
            End If
            ' The only test applied here is the length of the untrimmed first field. Example:
            ' "abc12" has length 5 and is rejected; "abc123" passes.
            If VbHelpers.GetLength(VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMA")))) < 6 Then
                Response.Write("<script>alert('密码长度必须大于等于6位，且使用[0-9][a-z][A-Z]等组成！');window.location='Javascript:history.back()';</script>")
                Response.End()
            End If
            ' The two password fields must match exactly, before any trimming.
            If VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMA"))) <> VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMAYwA="))) Then
                Response.Write("<script>alert('两次输入的密码不一致！');window.location='Javascript:history.back()';</script>")
                Response.End()
            End If
            ' Late-bound ADODB connection; it is opened below and released both on failure and
            ' after the write.
            conn = New ADODB.Connection()
            ' The connection string is "DBQ=" followed by the physical path that Server.MapPath
            ' gives for Safe_Date, which is read through the forwarding property from ASPX_CONST,
            ' and then a decoded suffix.
            ConnStr = "DBQ=" & Server.MapPath("" & Safe_Date & "") & LicenseCheck.DecodeBase64Unicode("OwBkAORDnUP8CHFNspR3ISvUHTQoOJMIefSfTBKFhsSeCGIPUHKMPAYSXzYhHNGMplGvPFRQpbIkZINBLBPoIBPRPHPqCM8RpPSsWTWLNRP7FI==")
            ' Resume Next covers only the Open call, so a failure is checked through Err.Number
            ' instead of jumping to Err_Hand.
            On Error Resume Next
            conn.Open(ConnStr)
            ' On failure the error is cleared and the normal handler is restored before the alert,
            ' so Response.End is not hidden by Resume Next.
            If Err.Number <> 0 Then
                Err.Clear()
                On Error GoTo Err_Hand
                conn = Nothing
                Response.Write("<script>alert('无法连接数据库数据库！');window.location='Javascript:history.back()';</script>")
                Response.End()
            End If
            ' Restores the jump to Err_Hand for the database work and the deletions.
            On Error GoTo Err_Hand
            admin = New ADODB.Recordset()
            ' A keyset cursor with optimistic locking allows the fields to be assigned and saved
            ' with Update. Only the first row returned is changed, and with no row present the
            ' field assignment raises an error that goes to Err_Hand.
            admin.Open("select top 1 * from Admin", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
            ' The user name is trimmed before it is stored.
            admin("Admin_User") = Trim(VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHUAcwBlAHIA"))))
            ' Stores the MD5 include result for the trimmed password, with Pmode from
            ' ASPX_INCLUDE_MD5 as the second argument. The length and match checks used the
            ' untrimmed text, so "  abc  " passes with length 7 while the hashed value comes from
            ' "abc".
            admin("Admin_Pass") = MD5(Trim(VbHelpers.SafeString(Request.Form(LicenseCheck.DecodeBase64Unicode("QQBkAG0AaQBuAHAAYQBzAHMA")))), Pmode)
            ' Update writes the row before the recordset and then the connection are closed and
            ' released, in that order.
            admin.Update()
            admin.Close()
            admin = Nothing
            conn.Close()
            conn = Nothing
            '删除安装程序
            fso = New Scripting.FileSystemObject()
            If fso.FileExists(Server.MapPath("Index.Aspx")) Then
                fso.DeleteFile(Server.MapPath("Index.Aspx"))
            End If
            If fso.FolderExists(Server.MapPath("Install")) Then
                ' DeleteFolder removes the folder along with its contents. An error from any
                ' deletion goes to Err_Hand after the Admin row has already been saved, so that
                ' change stays.
                fso.DeleteFolder(Server.MapPath("Install"))
            End If
            If fso.FolderExists(Server.MapPath("Data")) Then
                fso.DeleteFolder(Server.MapPath("Data"))
            End If
            If fso.FolderExists(Server.MapPath("Blog")) Then
                fso.DeleteFolder(Server.MapPath("Blog"))
            End If
            ' The last target is a decoded file name, checked and deleted like the others.
            If fso.FileExists(Server.MapPath(LicenseCheck.DecodeBase64Unicode("QwBvAG4AcwB0AC4AQQBzAHAAeAA="))) Then
                fso.DeleteFile(Server.MapPath(LicenseCheck.DecodeBase64Unicode("QwBvAG4AcwB0AC4AQQBzAHAAeAA=")))
            End If
            fso = Nothing
            ' Decoded closing output, written only after the database write and all deletions have
            ' succeeded.
            Response.Write(LicenseCheck.DecodeBase64Unicode("PABzAGMAcjVmJGVDeOO+GAJYnORiVODUjPIiBZrOyKmUhHjhWCTJ//j9622ACWvGhXXyFuHUdBtGgGhg4j9Z/poBOKU4SAuYiUTbYYGFpeE6TU9TkKSxLUROSVE5FLeQmvTkZS8RCaIVZCqFvvX1AJQOxQCtNPrIMYBsIQSSFjBaJEeBnJA2XY9F"))
            ' Ends the response, so the footer writes in SytavexPersonal_Page_Init do not run
            ' after a successful install.
            Response.End()
        End If
        ' Reached only when the install field check skipped the whole block.
        Exit Sub
Err_Hand:
        ' Logs with a "step4: " prefix; any output already written stays.
        VbHelpers.AppendLogLine("step4: " & Err.Description)
    End Sub

    ''' <summary>
    ''' Bracketed names are the plain identifiers. Inside a Get, assigning to the property name sets
    ''' the return value. Every property from here to Creat_PageCont forwards to the member of the
    ''' same name on ASPX_CONST.
    ''' </summary>
    Public Property [Web_Name]() As Object
        Get
            Web_Name = ASPX_CONST.Web_Name
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Web_Name = Value
        End Set
    End Property

    Public Property [Web_Url]() As Object
        Get
            Web_Url = ASPX_CONST.Web_Url
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Web_Url = Value
        End Set
    End Property

    Public Property [Web_Logo]() As Object
        Get
            Web_Logo = ASPX_CONST.Web_Logo
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Web_Logo = Value
        End Set
    End Property

    Public Property [Web_Desc]() As Object
        Get
            Web_Desc = ASPX_CONST.Web_Desc
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Web_Desc = Value
        End Set
    End Property

    Public Property [Web_Keywords]() As Object
        Get
            Web_Keywords = ASPX_CONST.Web_Keywords
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Web_Keywords = Value
        End Set
    End Property

    ''' <summary>
    ''' The database settings go through ASPX_CONST just like the site fields above.
    ''' </summary>
    Public Property [IsDataBase]() As Object
        Get
            IsDataBase = ASPX_CONST.IsDataBase
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.IsDataBase = Value
        End Set
    End Property

    Public Property [SQLserver]() As Object
        Get
            SQLserver = ASPX_CONST.SQLserver
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.SQLserver = Value
        End Set
    End Property

    Public Property [SQLdatabase]() As Object
        Get
            SQLdatabase = ASPX_CONST.SQLdatabase
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.SQLdatabase = Value
        End Set
    End Property

    Public Property [SQLusername]() As Object
        Get
            SQLusername = ASPX_CONST.SQLusername
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.SQLusername = Value
        End Set
    End Property

    Public Property [SQLpassword]() As Object
        Get
            SQLpassword = ASPX_CONST.SQLpassword
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.SQLpassword = Value
        End Set
    End Property

    ''' <summary>
    ''' step4 reads this property to build the database path, so it must be read while ASPX_CONST is
    ''' set.
    ''' </summary>
    Public Property [Safe_Date]() As Object
        Get
            Safe_Date = ASPX_CONST.Safe_Date
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Safe_Date = Value
        End Set
    End Property

    Public Property [Foot_ECopyRight]() As Object
        Get
            Foot_ECopyRight = ASPX_CONST.Foot_ECopyRight
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Foot_ECopyRight = Value
        End Set
    End Property

    Public Property [Foot_CopyRight]() As Object
        Get
            Foot_CopyRight = ASPX_CONST.Foot_CopyRight
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Foot_CopyRight = Value
        End Set
    End Property

    Public Property [Foot_Cert]() As Object
        Get
            Foot_Cert = ASPX_CONST.Foot_Cert
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Foot_Cert = Value
        End Set
    End Property

    ''' <summary>
    ''' Mail settings forward to ASPX_CONST without any checks.
    ''' </summary>
    Public Property [Mail_MailName]() As Object
        Get
            Mail_MailName = ASPX_CONST.Mail_MailName
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_MailName = Value
        End Set
    End Property

    Public Property [Mail_MailUrl]() As Object
        Get
            Mail_MailUrl = ASPX_CONST.Mail_MailUrl
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_MailUrl = Value
        End Set
    End Property

    Public Property [Mail_Smtp]() As Object
        Get
            Mail_Smtp = ASPX_CONST.Mail_Smtp
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_Smtp = Value
        End Set
    End Property

    Public Property [Mail_User]() As Object
        Get
            Mail_User = ASPX_CONST.Mail_User
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_User = Value
        End Set
    End Property

    Public Property [Mail_Pass]() As Object
        Get
            Mail_Pass = ASPX_CONST.Mail_Pass
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_Pass = Value
        End Set
    End Property

    Public Property [Mail_Level]() As Object
        Get
            Mail_Level = ASPX_CONST.Mail_Level
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Mail_Level = Value
        End Set
    End Property

    ''' <summary>
    ''' System settings forward to ASPX_CONST like the rest.
    ''' </summary>
    Public Property [Creat_ContClass]() As Object
        Get
            Creat_ContClass = ASPX_CONST.Creat_ContClass
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Creat_ContClass = Value
        End Set
    End Property

    Public Property [Creat_IndexClass]() As Object
        Get
            Creat_IndexClass = ASPX_CONST.Creat_IndexClass
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Creat_IndexClass = Value
        End Set
    End Property

    Public Property [Creat_Mode]() As Object
        Get
            Creat_Mode = ASPX_CONST.Creat_Mode
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Creat_Mode = Value
        End Set
    End Property

    Public Property [Creat_PageCont]() As Object
        Get
            Creat_PageCont = ASPX_CONST.Creat_PageCont
        End Get
        Set(ByVal Value As Object)
            ASPX_CONST.Creat_PageCont = Value
        End Set
    End Property

    ''' <summary>
    ''' Shared and read-only: it reads the shared member of _Include_Version directly, so unlike the
    ''' others it does not depend on an include instance.
    ''' </summary>
    Public Shared ReadOnly Property [Str_Soft_Version]() As Object
        Get
            Str_Soft_Version = _Include_Version.Str_Soft_Version
        End Get
    End Property

    ''' <summary>
    ''' Fixed sizes: 8 bits per byte and 4 bytes per word, which gives the 32 bits per word returned
    ''' two properties below (8 × 4 = 32).
    ''' </summary>
    Public Shared ReadOnly Property [BITS_TO_A_BYTE]() As Object
        Get
            BITS_TO_A_BYTE = 8
        End Get
    End Property

    Public Shared ReadOnly Property [BYTES_TO_A_WORD]() As Object
        Get
            BYTES_TO_A_WORD = 4
        End Get
    End Property

    Public Shared ReadOnly Property [BITS_TO_A_WORD]() As Object
        Get
            BITS_TO_A_WORD = 32
        End Get
    End Property

    ''' <summary>
    ''' The MD5 state properties from here to Dmode forward to ASPX_INCLUDE_MD5, so their values are
    ''' lost once that object is unloaded.
    ''' </summary>
    Public Property [mdfive]() As Object
        Get
            mdfive = ASPX_INCLUDE_MD5.mdfive
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.mdfive = Value
        End Set
    End Property

    Public Property [m_lOnBits]() As Object
        Get
            m_lOnBits = ASPX_INCLUDE_MD5.m_lOnBits
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.m_lOnBits = Value
        End Set
    End Property

    Public Property [m_l2Power]() As Object
        Get
            m_l2Power = ASPX_INCLUDE_MD5.m_l2Power
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.m_l2Power = Value
        End Set
    End Property

    ''' <summary>
    ''' Pmode is passed as the second argument of MD5 when step4 stores the password.
    ''' </summary>
    Public Property [Pmode]() As Object
        Get
            Pmode = ASPX_INCLUDE_MD5.Pmode
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.Pmode = Value
        End Set
    End Property

    Public Property [Dmode]() As Object
        Get
            Dmode = ASPX_INCLUDE_MD5.Dmode
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_MD5.Dmode = Value
        End Set
    End Property

    ''' <summary>
    ''' The four round helpers forward all seven arguments unchanged to ASPX_INCLUDE_MD5; this class
    ''' adds no logic to any MD5 member.
    ''' </summary>
    Public Sub md5_FF(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        ASPX_INCLUDE_MD5.md5_FF(a, b, c, d, x, s, ac)
    End Sub

    Public Sub md5_GG(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        ASPX_INCLUDE_MD5.md5_GG(a, b, c, d, x, s, ac)
    End Sub

    Public Sub md5_HH(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        ASPX_INCLUDE_MD5.md5_HH(a, b, c, d, x, s, ac)
    End Sub

    Public Sub md5_II(ByRef a, ByRef b, ByRef c, ByRef d, ByRef x, ByRef s, ByRef ac)
        ASPX_INCLUDE_MD5.md5_II(a, b, c, d, x, s, ac)
    End Sub

    ''' <summary>
    ''' The shift, rotate and add helpers return the include object's result without changing it.
    ''' </summary>
    Public Function LShift(ByRef lValue, ByRef iShiftBits)
        LShift = ASPX_INCLUDE_MD5.LShift(lValue, iShiftBits)
    End Function

    Public Function RShift(ByRef lValue, ByRef iShiftBits)
        RShift = ASPX_INCLUDE_MD5.RShift(lValue, iShiftBits)
    End Function

    Public Function RotateLeft(ByRef lValue, ByRef iShiftBits)
        RotateLeft = ASPX_INCLUDE_MD5.RotateLeft(lValue, iShiftBits)
    End Function

    Public Function AddUnsigned(ByRef lX, ByRef lY)
        AddUnsigned = ASPX_INCLUDE_MD5.AddUnsigned(lX, lY)
    End Function

    Public Function md5_F(ByRef x, ByRef y, ByRef z)
        md5_F = ASPX_INCLUDE_MD5.md5_F(x, y, z)
    End Function

    Public Function md5_G(ByRef x, ByRef y, ByRef z)
        md5_G = ASPX_INCLUDE_MD5.md5_G(x, y, z)
    End Function

    Public Function md5_H(ByRef x, ByRef y, ByRef z)
        md5_H = ASPX_INCLUDE_MD5.md5_H(x, y, z)
    End Function

    Public Function md5_I(ByRef x, ByRef y, ByRef z)
        md5_I = ASPX_INCLUDE_MD5.md5_I(x, y, z)
    End Function

    ''' <summary>
    ''' The conversion helpers likewise return whatever ASPX_INCLUDE_MD5 produces.
    ''' </summary>
    Public Function ConvertToWordArray(ByRef sMessage)
        ConvertToWordArray = ASPX_INCLUDE_MD5.ConvertToWordArray(sMessage)
    End Function

    Public Function WordToHex(ByRef lValue)
        WordToHex = ASPX_INCLUDE_MD5.WordToHex(lValue)
    End Function

    ''' <summary>
    ''' The parameter named mdfive hides the mdfive property inside this function, so the caller's
    ''' second argument, not the property value, is what gets forwarded.
    ''' </summary>
    Public Function MD5(ByRef sMessage, ByRef mdfive)
        MD5 = ASPX_INCLUDE_MD5.MD5(sMessage, mdfive)
    End Function

    ''' <summary>
    ''' Forwards to ASPX_INCLUDE_FUNCTION; the functions from here to the end of the class all
    ''' follow the same pattern.
    ''' </summary>
    Public Property [theInstalledObjects]() As Object
        Get
            theInstalledObjects = ASPX_INCLUDE_FUNCTION.theInstalledObjects
        End Get
        Set(ByVal Value As Object)
            ASPX_INCLUDE_FUNCTION.theInstalledObjects = Value
        End Set
    End Property

    Public Sub SytaVex_CreatHtml(ByRef CreatFile, ByRef CreatTemp)
        ASPX_INCLUDE_FUNCTION.SytaVex_CreatHtml(CreatFile, CreatTemp)
    End Sub

    Public Function ReplaceConstChar(ByRef strChar)
        ReplaceConstChar = ASPX_INCLUDE_FUNCTION.ReplaceConstChar(strChar)
    End Function

    Public Function SytaVex_ReqNum(ByRef StrName)
        SytaVex_ReqNum = ASPX_INCLUDE_FUNCTION.SytaVex_ReqNum(StrName)
    End Function

    Public Function Changechr(ByRef SytavexPersonal_Str)
        Changechr = ASPX_INCLUDE_FUNCTION.Changechr(SytavexPersonal_Str)
    End Function

    Public Function SytaVex_Eck(ByRef InChar)
        SytaVex_Eck = ASPX_INCLUDE_FUNCTION.SytaVex_Eck(InChar)
    End Function

    ''' <summary>
    ''' A one-argument member named IIf declared on this class, forwarding to the include object's
    ''' IIf.
    ''' </summary>
    Public Function IIf(ByRef e)
        IIf = ASPX_INCLUDE_FUNCTION.IIf(e)
    End Function

    Public Function IsObjInstalled(ByRef strClassString)
        IsObjInstalled = ASPX_INCLUDE_FUNCTION.IsObjInstalled(strClassString)
    End Function

    Public Function FileTrue(ByRef FPath)
        FileTrue = ASPX_INCLUDE_FUNCTION.FileTrue(FPath)
    End Function

    ''' <summary>
    ''' The folder and file helpers pass their paths through unchanged; any path mapping is left to
    ''' the include object.
    ''' </summary>
    Public Function CreateAFolder(ByRef FileName)
        CreateAFolder = ASPX_INCLUDE_FUNCTION.CreateAFolder(FileName)
    End Function

    Public Function DelAFolder(ByRef FileName)
        DelAFolder = ASPX_INCLUDE_FUNCTION.DelAFolder(FileName)
    End Function

    Public Function EditAFolder(ByRef FileName, ByRef NewFileName)
        EditAFolder = ASPX_INCLUDE_FUNCTION.EditAFolder(FileName, NewFileName)
    End Function

    Public Function FsoDelFile(ByRef FileName)
        FsoDelFile = ASPX_INCLUDE_FUNCTION.FsoDelFile(FileName)
    End Function

    ''' <summary>
    ''' The only forwarder here that takes its argument ByVal; the others pass ByRef.
    ''' </summary>
    Public Function CreatFileName(ByVal intNum)
        CreatFileName = ASPX_INCLUDE_FUNCTION.CreatFileName(intNum)
    End Function

    Public Function SytaVex_Tmpdata(ByRef SytaVex_Path)
        SytaVex_Tmpdata = ASPX_INCLUDE_FUNCTION.SytaVex_Tmpdata(SytaVex_Path)
    End Function

    ''' <summary>
    ''' The body, file name and character-set arguments are forwarded in the same order.
    ''' </summary>
    Public Function Savefile(ByRef File_Body, ByRef File_Name, ByRef Cset)
        Savefile = ASPX_INCLUDE_FUNCTION.Savefile(File_Body, File_Name, Cset)
    End Function

    ''' <summary>
    ''' Returns the include object's result for the address unchanged.
    ''' </summary>
    Public Function IsValidEmail(ByRef email)
        IsValidEmail = ASPX_INCLUDE_FUNCTION.IsValidEmail(email)
    End Function
End Class
