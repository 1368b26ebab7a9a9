' Renders site pages from the HTML templates under /Template/ and writes each one through
' SytaVex_CreatHtml. Each generator fills the site-setting tags, the top menu, and optionally the
' left menu and content lists, using ADO recordsets from Query. Site settings, the connection and
' the output folder are all read by name from SytavexPersonal_Host_Class_Object through HostValue,
' so that object must be set before any generator runs. ContPage and ListPage produce both the
' written file names and the links placed in menus and lists, so links and files stay matched.
Option Explicit On

Imports System.Web

Partial Public Class _Include_SytaVex_CreatFile

    '********************************************************
    '* Dim 变量声明
    '********************************************************
    Public SytavexPersonal_Host_Class_Object
    Dim _titleFallback
    Dim _pageFallback
    Dim _sortNameFallback
    Dim _classIdFallback

    '********************************************************
    '* 内置对象
    '********************************************************
    Dim _response As HttpResponse = HttpContext.Current.Response
    ''' <summary>
    ''' These are captured from HttpContext.Current when the instance is created, so it must be
    ''' constructed during a live request.
    ''' </summary>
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
        ' Any error jumps to Localerr, which logs the description and ends the sub without
        ' rethrowing.
        On Error GoTo Localerr
        _response.Write("" & vbLf & "" & vbLf & "")
        Exit Sub
Localerr:
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

    '********************************************************
    '* 静态页生成：模板在 /Template/，生成的页面在站点设置 Creat_ContClass 指明的文件夹
    '********************************************************
    Public Sub SytaVex_CreatIndex(ByRef ProductID, ByRef NewsID, ByRef JobID, ByRef ProCaseID, ByRef VideoID)
        ' An empty IndexTag makes SytaVex_TopMenu mark no module as current.
        Dim Temp = SytaVex_ConfigTag(SytaVex_Tmpdata("/Template/Index.htm"))
        Temp = Replace(Temp, "{$TopMenu}", SytaVex_TopMenu(""))
        Dim ModeIDs = {ProductID, NewsID, JobID, ProCaseID, VideoID}
        Dim ListTags = {"{$ProductList}", "{$NewsList}", "{$JobList}", "{$ProCaseList}", "{$VideoList}"}
        ' ModeIDs and ListTags are parallel by index, so each tag is replaced by the ten newest
        ' items of the module at the same position.
        For i = 0 To 4
            Temp = Replace(Temp, ListTags(i), ContList(Query("select top 10 Cont_ID, Cont_Title from Cont inner join Sort on Cont.Sort_ID = Sort.Sort_ID where Sort.Mode_ID = ? order by Cont_ID desc", ModeIDs(i)), 10))
        Next
        '首页生成在 Index.aspx 查找的位置
        SytaVex_CreatHtml("/" & LicenseCheck.DecodeBase64Unicode("U3RhdGljL2luZGV4Lmh0bQ=="), Temp)
    End Sub

    'ModeMenu 为真时页面带左侧菜单
    Public Sub SytaVex_CreatFile(ByRef Mode, ByRef ModeMenu, ByRef ContID)
        Dim Temp = SytaVex_ConfigTag(SytaVex_Tmpdata("/Template/Cont.htm"))
        ' ContID must name an existing row, because fields are read without an EOF check.
        Dim Rs = Query("select * from Cont where Cont_ID = ?", ContID)
        Cont_Title = Rs("Cont_Title")
        Class_ID = Rs("Class_ID")
        Temp = Replace(Temp, "{$TopMenu}", SytaVex_TopMenu(Mode))
        ' The content's own Sort_ID and Class_ID pick the menu and mark its class as current.
        Temp = Replace(Temp, "{$LeftMenu}", If(ModeMenu, SytaVex_LeftMenu(Rs("Sort_ID"), Class_ID), ""))
        Temp = Replace(Temp, "{$Cont_Title}", "" & Cont_Title)
        Temp = Replace(Temp, "{$Cont_Body}", "" & Rs("Cont_Body"))
        Rs.Close()
        ' ContPage gives the same name that ContList links to.
        SytaVex_CreatHtml(ContPage(ContID), Temp)
    End Sub

    '栏目列表的第 CurPage 页（每页 10 条）；SortID、ClassID 为空时不按其筛选
    Public Sub SytaVex_CreatSort(ByRef Mode, ByRef SortID, ByRef ClassID, ByRef CurPage)
        Dim Temp = SytaVex_ConfigTag(SytaVex_Tmpdata("/Template/Sort.htm"))
        Dim Rs = Query("select Sort_Name from Sort where Sort_ID = ?", SortID)
        ' A missing sort leaves the title empty instead of failing.
        Sort_Name = If(Rs.EOF, "", Rs("Sort_Name"))
        Rs.Close()
        ' When a parameter is null, ifnull compares the column with itself, which drops that
        ' filter.
        Rs = Query("select Cont_ID, Cont_Title from Cont inner join Sort on Cont.Sort_ID = Sort.Sort_ID where Sort.Mode_ID = ? and Cont.Sort_ID = ifnull(?, Cont.Sort_ID) and Class_ID = ifnull(?, Class_ID) order by Cont_ID desc", Mode, SortID, ClassID)
        ' PageCount is the row count divided by 10, rounded up; with 25 rows there are 3 pages, so
        ' page 1 gets no previous link and page 3 gets no next link.
        Rs.PageSize = 10
        Dim sPage = ""
        If CurPage > 1 Then sPage = "<a href=""" & ListPage(Mode, SortID, ClassID, CurPage - 1) & """>上一页</a> "
        If CurPage < Rs.PageCount Then sPage = sPage & "<a href=""" & ListPage(Mode, SortID, ClassID, CurPage + 1) & """>下一页</a>"
        ' This moves the cursor to the first row of CurPage, but only when there are rows.
        If Not Rs.EOF Then Rs.AbsolutePage = CurPage
        Temp = Replace(Temp, "{$TopMenu}", SytaVex_TopMenu(Mode))
        Temp = Replace(Temp, "{$LeftMenu}", SytaVex_LeftMenu(SortID, ClassID))
        Temp = Replace(Temp, "{$Sort_Name}", "" & Sort_Name)
        ' ContList reads at most one page from the cursor and then closes Rs.
        Temp = Replace(Temp, "{$List}", ContList(Rs, Rs.PageSize))
        Temp = Replace(Temp, "{$Page}", sPage)
        ' The name matches the prev/next links built above, so the pages chain together.
        SytaVex_CreatHtml(ListPage(Mode, SortID, ClassID, CurPage), Temp)
    End Sub

    '模板中的站点设置标记 {$设置名}
    Public Function SytaVex_ConfigTag(ByRef ConfigTag)
        SytaVex_ConfigTag = ConfigTag
        ' Any setting the host lacks becomes an empty string, because HostValue swallows the
        ' error.
        For Each sName In {"Web_Name", "Web_Url", "Web_Logo", "Web_Desc", "Web_Keywords", "Foot_ECopyRight", "Foot_CopyRight", "Foot_Cert"}
            SytaVex_ConfigTag = Replace(SytaVex_ConfigTag, "{$" & sName & "}", "" & HostValue(sName))
        Next
    End Function

    '首页与各模块的链接，IndexTag 为当前模块
    Public Function SytaVex_TopMenu(ByRef IndexTag)
        SytaVex_TopMenu = "<a href=""/"">首页</a>"
        Dim Rs = Query("select Mode_ID, Mode_Name from Mode order by Mode_ID")
        Do While Not Rs.EOF
            ' Both ids are compared as strings, so IndexTag 2 marks the Mode_ID 2 link with class
            ' "on".
            SytaVex_TopMenu = SytaVex_TopMenu & " <a href=""" & ListPage(Rs("Mode_ID"), "", "", 1) & """" & If("" & Rs("Mode_ID") = "" & IndexTag, " class=""on""", "") & ">" & Rs("Mode_Name") & "</a>"
            Rs.MoveNext()
        Loop
        Rs.Close()
    End Function

    '栏目 SortID 下各分类的链接，ClassID 为当前分类
    Public Function SytaVex_LeftMenu(ByRef SortID, ByRef ClassID)
        SytaVex_LeftMenu = ""
        ' The join supplies Mode_ID for each link's file name.
        Dim Rs = Query("select Class_ID, Class_Name, Mode_ID from Class inner join Sort on Class.Sort_ID = Sort.Sort_ID where Class.Sort_ID = ? order by Class_ID", SortID)
        Do While Not Rs.EOF
            SytaVex_LeftMenu = SytaVex_LeftMenu & "<li><a href=""" & ListPage(Rs("Mode_ID"), SortID, Rs("Class_ID"), 1) & """" & If("" & Rs("Class_ID") = "" & ClassID, " class=""on""", "") & ">" & Rs("Class_Name") & "</a></li>"
            Rs.MoveNext()
        Loop
        Rs.Close()
        ' With no classes this still yields "<ul></ul>".
        SytaVex_LeftMenu = "<ul>" & SytaVex_LeftMenu & "</ul>"
    End Function

    Public Function SytaVex_ModeID(ByRef ModeName)
        Dim Rs = Query("select Mode_ID from Mode where Mode_Name = ?", ModeName)
        ' The function returns Nothing when no mode has that name.
        If Not Rs.EOF Then SytaVex_ModeID = Rs("Mode_ID")
        Rs.Close()
    End Function

    Private Function ContPage(ByVal ContID)
        ' For example, ContID 7 gives Creat_ContClass & "Cont_7.htm".
        ContPage = HostValue("Creat_ContClass") & "Cont_" & ContID & ".htm"
    End Function

    Private Function ListPage(ByVal Mode, ByVal SortID, ByVal ClassID, ByVal CurPage)
        ' For example, Mode 3, SortID 5, ClassID "" and page 2 give "List_3_5__2.htm", because
        ' empty parts leave adjacent underscores.
        ListPage = HostValue("Creat_ContClass") & "List_" & Mode & "_" & SortID & "_" & ClassID & "_" & CurPage & ".htm"
    End Function

    '记录集中从当前位置起至多 Count 条内容的链接
    Private Function ContList(ByVal Rs, ByVal Count)
        ContList = ""
        ' The loop stops early at EOF, so fewer than Count rows is fine.
        For i = 1 To Count
            If Rs.EOF Then Exit For
            ContList = ContList & "<li><a href=""" & ContPage(Rs("Cont_ID")) & """>" & Rs("Cont_Title") & "</a></li>"
            Rs.MoveNext()
        Next
        ' Closing here means callers must not use Rs after this call.
        Rs.Close()
        ContList = "<ul>" & ContList & "</ul>"
    End Function

    '在宿主的数据库上执行带 ? 参数的查询
    Private Function Query(ByVal Sql As String, ParamArray Values() As Object) As ADODB.Recordset
        Dim Cmd As New ADODB.Command()
        Cmd.ActiveConnection = HostValue("conn")
        Cmd.CommandText = Sql
        ' Values are bound to the ? placeholders in order.
        Query = Cmd.Execute(, Values)
    End Function

    '宿主的值；宿主没有时为空
    Private Function HostValue(ByVal sName As String)
        On Error Resume Next
        ' CallByName reads the named property, and a missing member or unset host leaves the
        ' result Nothing.
        HostValue = CallByName(SytavexPersonal_Host_Class_Object, sName, CallType.Get)
    End Function

End Class
