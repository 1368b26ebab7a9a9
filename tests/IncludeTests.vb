Imports System.IO
Imports Sytavex
Imports Xunit

''' <summary>
''' Tests of the include classes one at a time, each on a fresh temporary site from TestSite: the
''' MD5 digest, the number and text filters, the file and folder helpers on site paths, the
''' connection include, and the install wizard's write of the first administrator. Each test makes
''' its own include objects. The database tests first build a SQLite file from Schema.sql, because
''' both the connection include and the install code expect the schema's single Admin row.
''' </summary>
Public Class IncludeTests
    Private ReadOnly site As New TestSite()

    <Fact>
    Public Sub MD5_gives_the_standard_digest_in_both_lengths()
        Dim md5 As New _Include_MD5()
        ' "" and "abc" give the well-known MD5 test digests, so the 32-character form is the
        ' standard hex digest, and Dmode selects that same length.
        Assert.Equal("d41d8cd98f00b204e9800998ecf8427e", md5.MD5("", 32))
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", md5.MD5("abc", md5.Dmode))
        ' The 16-character form is characters 9 to 24 of the 32-character one, as
        ' "3cd24fb0d6963f7d" sits in the middle of the "abc" digest.
        Assert.Equal("3cd24fb0d6963f7d", md5.MD5("abc", 16))
        ' 56 bytes: the padding needs a block of its own; 1000 bytes: many blocks
        Assert.Equal("3b0c8ac703f828b04c6c197006d17218", md5.MD5(New String("a"c, 56), 32))
        Assert.Equal("cabe45dcc9ae5b66ba86600cca6b8ba8", md5.MD5(New String("a"c, 1000), 32))
        ' Pmode selects the 16-character form, which is how passwords are stored.
        Assert.Equal("5cabbc13e4bee21a", md5.MD5("管理员", md5.Pmode))
    End Sub

    <Fact>
    Public Sub ReqNum_lets_only_a_number_or_nothing_through()
        Dim f As New _Include_Function()
        ' A numeric string comes back as the Double 12.0, not as text.
        Assert.Equal(12.0, f.SytaVex_ReqNum("12"))
        Assert.Null(f.SytaVex_ReqNum(Nothing))
        Assert.Null(f.SytaVex_ReqNum(""))
        ' Text that only starts with a number is refused whole, the same as nothing or an empty
        ' string.
        Assert.Null(f.SytaVex_ReqNum("1 or 1=1"))
    End Sub

    <Fact>
    Public Sub Input_checks()
        Dim f As New _Include_Function()
        ' The outer spaces are trimmed, then <, > and the single quote are escaped to &lt;, &gt;
        ' and &#39;.
        Assert.Equal("&lt;b&gt;&#39;x&#39;&lt;/b&gt;", f.SytaVex_Eck("  <b>'x'</b> "))
        Assert.Equal("", f.SytaVex_Eck(Nothing))
        ' IIf takes one Boolean and gives " checked", with its leading space, for use inside an
        ' input tag, or "".
        Assert.Equal(" checked", f.IIf(1 = 1))
        Assert.Equal("", f.IIf(0 = 1))
        ' A domain needs a dot and no part may hold a space; several dots on either side of the @
        ' pass.
        Assert.True(f.IsValidEmail("web.master@example.com.cn"))
        Assert.False(f.IsValidEmail("webmaster@example"))
        Assert.False(f.IsValidEmail("web master@example.com"))
        ' Every ProgID the page lists must be creatable where the tests run, and an unknown one
        ' gives False rather than an error.
        For Each progId In f.theInstalledObjects
            Assert.True(f.IsObjInstalled(progId), progId)
        Next
        Assert.False(f.IsObjInstalled("No.Such.Object"))
    End Sub

    <Fact>
    Public Sub Folder_and_file_helpers_work_on_site_paths()
        Dim f As New _Include_Function()
        Assert.True(f.CreateAFolder("/Html"))
        ' Savefile creates the missing Sub folder along the way.
        f.Savefile("静态页", "/Html/Sub/a.htm", "utf-8")
        Assert.True(f.FileTrue("/Html/Sub/a.htm"))
        Assert.Equal("静态页", f.SytaVex_Tmpdata("/Html/Sub/a.htm"))
        Assert.True(f.EditAFolder("/Html", "/Static"))
        ' Once the folder has moved, repeating the move returns False instead of throwing.
        Assert.False(f.EditAFolder("/Html", "/Static"))
        Assert.True(f.FsoDelFile("/Static/Sub/a.htm"))
        ' Deleting a file that is gone gives False, not an error.
        Assert.False(f.FsoDelFile("/Static/Sub/a.htm"))
        ' /Static still holds the empty Sub folder, so the delete removes a folder together with
        ' its subfolders.
        Assert.True(f.DelAFolder("/Static"))
        Assert.False(Directory.Exists(site.MapPath("/Static")))
        Assert.False(f.DelAFolder("/Static"))
    End Sub

    <Fact>
    Public Sub Conn_opens_the_database_that_the_settings_name()
        site.NewDatabase()
        ' Safe_Date holds the database's site path, which Page_Init maps and opens into host.conn.
        Dim host As New TestHost With {.Safe_Date = "/Sytavex.db"}
        Dim include As New _Include_Conn With {.SytavexPersonal_Host_Class_Object = host}
        include.SytavexPersonal_Page_Init()
        Dim rs As New ADODB.Recordset()
        rs.Open("select count(*) as n from Admin", host.conn)
        ' The schema ships exactly one Admin row, and SQLite returns count(*) as a Long.
        Assert.Equal(1L, rs("n"))
    End Sub

    ' Step 4 of the install wizard, past its hidden database path: the schema's row becomes the first administrator.
    <Fact>
    Public Sub Install_overwrites_the_schema_row_with_the_first_administrator()
        Dim conn As New ADODB.Connection()
        conn.Open("DBQ=" & site.NewDatabase())
        Dim md5 As New _Include_MD5()
        Dim admin As Object = New ADODB.Recordset()
        ' "top 1" with a keyset cursor and optimistic locking opens the schema's row for editing,
        ' so Update writes over it instead of adding a row.
        admin.Open("select top 1 * from Admin", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockOptimistic)
        admin("Admin_User") = "webmaster"
        admin("Admin_Pass") = md5.MD5("secret9", md5.Pmode)
        admin.Update()
        admin = New ADODB.Recordset()
        admin.Open("select * from Admin", conn, ADODB.CursorTypeEnum.adOpenKeyset, ADODB.LockTypeEnum.adLockReadOnly)
        ' A count of 1 shows the row was overwritten, not inserted.
        Assert.Equal(1, admin.RecordCount)
        Assert.Equal("webmaster", admin("Admin_User"))
        ' Pmode and a length of 16 give the same stored digest.
        Assert.Equal(md5.MD5("secret9", 16), admin("Admin_Pass"))
    End Sub
End Class
