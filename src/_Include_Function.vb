Option Explicit On

Imports System.IO
Imports System.Web

'********************************************************
'* 通用函数；路径均为网站路径，用 Server.MapPath 映射
'********************************************************
Public Class _Include_Function
    Public SytavexPersonal_Host_Class_Object
    '程序用到的组件
    Public theInstalledObjects() As Object = {"Scripting.FileSystemObject", "ADODB.Connection", "ADODB.Recordset", "MSXML2.DOMDocument"}

    Private Response As HttpResponse = HttpContext.Current.Response
    Private Request As HttpRequest = HttpContext.Current.Request
    Private Server As HttpServerUtility = HttpContext.Current.Server
    Private Session As System.Web.SessionState.HttpSessionState = HttpContext.Current.Session

    Public Sub SytavexPersonal_InitIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_UnloadIncludeFiles()
    End Sub

    Public Sub SytavexPersonal_Page_Init()
        On Error GoTo Err_Handle
        Response.Write("")
        Exit Sub
Err_Handle:
        Utilities.VbHelpers.AppendLogLine("" & Err.Description)
    End Sub

    Public Function IsObjInstalled(ByRef strClassString)
        On Error Resume Next
        ' Any error from CreateObject gives False, not only an unregistered class. Err.Clear keeps
        ' that error from reaching the caller's own Err checks.
        Dim xTestObj = CreateObject(strClassString)
        IsObjInstalled = (Err.Number = 0)
        Err.Clear()
    End Function

    '只放过数字或空值，其余不进入 SQL
    Public Function SytaVex_ReqNum(ByRef StrName)
        ' IsNumeric decides. "12" gives 12 as a Double, while "12a", an empty string or Nothing
        ' give Nothing.
        If IsNumeric(StrName) Then Return CDbl(StrName)
        SytaVex_ReqNum = Nothing
    End Function

    '去掉首尾空格，并把可闭合 SQL 字符串或 HTML 标签的字符换成实体
    Public Function SytaVex_Eck(ByRef InChar)
        ' Trims first and then encodes, so "  a<b " becomes "a&lt;b". Encoding the result again on
        ' output would show the entities as text.
        SytaVex_Eck = Server.HtmlEncode(Trim("" & InChar))
    End Function

    '单选框的选中标记
    Public Function IIf(ByRef e)
        ' Inside this class, this one-argument IIf hides the library's IIf. The leading space lets
        ' the result follow another attribute directly.
        If e Then IIf = " checked" Else IIf = ""
    End Function

    '文本换行转为 HTML 换行
    Public Function Changechr(ByRef SytavexPersonal_Str)
        ' CRLF pairs are replaced before lone LFs, so "a" & vbCrLf & "b" & vbLf & "c" gives "a<br
        ' />b<br />c", with one break per line. A lone CR is left as it is.
        Changechr = Replace(Replace("" & SytavexPersonal_Str, vbCrLf, "<br />"), vbLf, "<br />")
    End Function

    '去掉设置值中会断开常量的引号与换行
    Public Function ReplaceConstChar(ByRef strChar)
        ' VB's Trim drops only spaces and runs before the removal, so "a " & vbCrLf ends as "a ",
        ' keeping the space.
        ReplaceConstChar = Trim("" & strChar)
        For Each sChar In {"'", Chr(34), vbCr, vbLf}
            ReplaceConstChar = Replace(ReplaceConstChar, sChar, "")
        Next
    End Function

    Public Function IsValidEmail(ByRef email)
        IsValidEmail = Text.RegularExpressions.Regex.IsMatch("" & email, "^[\w.+-]+@[\w-]+(\.[\w-]+)+$")
    End Function

    '时间加 intNum 位随机数字
    Public Function CreatFileName(ByVal intNum)
        Randomize()
        ' Fourteen digits of local time plus intNum random digits, so intNum 3 gives 17
        ' characters. Names made in the same second differ only in those random digits.
        CreatFileName = Now.ToString("yyyyMMddHHmmss")
        For i = 1 To intNum
            CreatFileName = CreatFileName & Int(Rnd() * 10)
        Next
    End Function

    Public Function FileTrue(ByRef FPath)
        FileTrue = File.Exists(Server.MapPath(FPath))
    End Function

    Public Function CreateAFolder(ByRef FileName)
        ' CreateDirectory also makes missing parents and returns an existing folder without error,
        ' so this is True when the folder was already there.
        CreateAFolder = Directory.CreateDirectory(Server.MapPath(FileName)).Exists
    End Function

    Public Function DelAFolder(ByRef FileName)
        DelAFolder = Directory.Exists(Server.MapPath(FileName))
        ' Deletes the folder with all its contents. The result tells whether the folder existed.
        If DelAFolder Then Directory.Delete(Server.MapPath(FileName), True)
    End Function

    Public Function EditAFolder(ByRef FileName, ByRef NewFileName)
        ' And evaluates both tests. The move runs only when the source exists and the target does
        ' not; otherwise the result is False and nothing changes.
        EditAFolder = Directory.Exists(Server.MapPath(FileName)) And Not Directory.Exists(Server.MapPath(NewFileName))
        If EditAFolder Then Directory.Move(Server.MapPath(FileName), Server.MapPath(NewFileName))
    End Function

    Public Function FsoDelFile(ByRef FileName)
        FsoDelFile = File.Exists(Server.MapPath(FileName))
        If FsoDelFile Then File.Delete(Server.MapPath(FileName))
    End Function

    '读模板
    Public Function SytaVex_Tmpdata(ByRef SytaVex_Path)
        ' A missing file throws, and nothing here catches it.
        SytaVex_Tmpdata = File.ReadAllText(Server.MapPath(SytaVex_Path), Text.Encoding.UTF8)
    End Function

    '以字符集 Cset 存文件，没有的文件夹一并建好
    Public Function Savefile(ByRef File_Body, ByRef File_Name, ByRef Cset)
        Dim FilePath = Server.MapPath(File_Name)
        ' Parent folders are made first. An unknown encoding name in Cset throws, so True is
        ' returned only after a successful write.
        Directory.CreateDirectory(Path.GetDirectoryName(FilePath))
        File.WriteAllText(FilePath, "" & File_Body, Text.Encoding.GetEncoding(CStr(Cset)))
        Savefile = True
    End Function

    '生成静态页
    Public Sub SytaVex_CreatHtml(ByRef CreatFile, ByRef CreatTemp)
        ' CreatTemp is the page text and CreatFile the target path, matching Savefile's
        ' body-then-name order.
        Savefile(CreatTemp, CreatFile, "utf-8")
    End Sub
End Class
