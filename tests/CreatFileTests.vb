Imports System.IO
Imports Sytavex
Imports Xunit

''' <summary>
''' Each test drives the page generator's include against a TestHost whose public fields hold the
''' site settings, inside a temporary site folder. Tag filling is checked alone, then chained with
''' the template reader and page writer of _Include_Function, so a saved template comes back from
''' disk as a page with its tags filled. The menu test fills the Mode, Sort and Class tables of a
''' fresh schema database and checks the looked-up IDs and the link markup. The site field is
''' declared first, so TestSite sets HttpContext.Current before host and creat are built.
''' </summary>
Public Class CreatFileTests
    Private ReadOnly site As New TestSite()
    Private ReadOnly host As New TestHost With {.Web_Name = "示例公司", .Web_Url = "http://www.example.com/", .Web_Logo = "/logo.gif",
        .Web_Desc = "简介", .Web_Keywords = "产品,新闻", .Foot_ECopyRight = "Copyright", .Foot_CopyRight = "版权所有", .Foot_Cert = "ICP 备案", .Creat_ContClass = "/Html/"}
    Private ReadOnly creat As New _Include_SytaVex_CreatFile With {.SytavexPersonal_Host_Class_Object = host}

    <Fact>
    Public Sub ConfigTag_puts_each_site_setting_in_its_tag()
        ' {$Web_Name} appears twice and is filled both times, while {$Other}, which is not a
        ' setting, stays as written.
        Dim page = creat.SytaVex_ConfigTag("{$Web_Name}|{$Web_Url}|{$Web_Logo}|{$Web_Desc}|{$Web_Keywords}|{$Foot_ECopyRight}|{$Foot_CopyRight}|{$Foot_Cert}|{$Web_Name}|{$Other}")
        Assert.Equal("示例公司|http://www.example.com/|/logo.gif|简介|产品,新闻|Copyright|版权所有|ICP 备案|示例公司|{$Other}", page)
        ' A host with none of the settings makes each known tag come out empty, so
        ' "{$Web_Name}|{$Foot_Cert}" leaves only the "|".
        creat.SytavexPersonal_Host_Class_Object = New Object()
        Assert.Equal("|", creat.SytaVex_ConfigTag("{$Web_Name}|{$Foot_Cert}"))
    End Sub

    ' The generator reads and writes pages through two host members whose names are hidden;
    ' behind them stand the site's own template reader and page writer.
    <Fact>
    Public Sub A_page_generated_from_a_template_reads_back()
        Dim f As New _Include_Function()
        f.Savefile("<title>{$Web_Name}</title>{$Foot_CopyRight}", "/Template/Test.htm", "utf-8")
        f.SytaVex_CreatHtml("/Html/Cont_1.htm", creat.SytaVex_ConfigTag(f.SytaVex_Tmpdata("/Template/Test.htm")))
        ' The page is read straight from disk through site.MapPath, so this checks the file the
        ' writer made.
        Assert.Equal("<title>示例公司</title>版权所有", File.ReadAllText(site.MapPath("/Html/Cont_1.htm")))
    End Sub

    <Fact>
    Public Sub Menus_link_the_modes_and_classes_and_mark_the_current_one()
        ' The includes reach the database only through host.conn, so it must be set before any
        ' lookup.
        host.conn = New ADODB.Connection()
        host.conn.Open("DBQ=" & site.NewDatabase())
        ' The assertions rely on rows taking IDs 1 and 2 in insert order, so 新闻 is Mode 2 and 动态
        ' is Class 2.
        host.conn.Execute("insert into Mode (Mode_Name) values ('产品'), ('新闻')")
        host.conn.Execute("insert into Sort (Sort_Name, Mode_ID) values ('公司新闻', 2)")
        host.conn.Execute("insert into Class (Class_Name, Sort_ID) values ('通知', 1), ('动态', 1)")
        Assert.Equal(2L, creat.SytaVex_ModeID("新闻"))
        ' A name with no Mode row gives Nothing, not 0.
        Assert.Null(creat.SytaVex_ModeID("视频"))
        ' Each mode links to List_<Mode_ID>___1.htm under Creat_ContClass, and only the mode whose
        ' ID is passed, here 2, gets class="on".
        Assert.Equal("<a href=""/"">首页</a> <a href=""/Html/List_1___1.htm"">产品</a> <a href=""/Html/List_2___1.htm"" class=""on"">新闻</a>", creat.SytaVex_TopMenu(2))
        ' The arguments are the sort ID 1 and the current class ID 2: each link carries the sort's
        ' Mode_ID 2, the sort ID 1 and the class's own ID, and only 动态 is marked.
        Assert.Equal("<ul><li><a href=""/Html/List_2_1_1_1.htm"">通知</a></li><li><a href=""/Html/List_2_1_2_1.htm"" class=""on"">动态</a></li></ul>", creat.SytaVex_LeftMenu(1, 2))
    End Sub
End Class
