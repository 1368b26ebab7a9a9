Imports System.IO
Imports System.Web
Imports Mono.Data.Sqlite

' A temporary site folder as the current request's site: the include classes read HttpContext.Current
' when they are made, and map site paths into it with Server.MapPath.
Public Class TestSite
    Inherits Hosting.SimpleWorkerRequest

    Public Sub New()
        MyBase.New("/", Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName, "Index.aspx", "", New StringWriter())
        AppDomain.CurrentDomain.SetData(".appPath", Root)
        AppDomain.CurrentDomain.SetData(".appVPath", "/")
        HttpContext.Current = New HttpContext(Me)
    End Sub

    Public ReadOnly Property Root As String
        Get
            Return GetAppPathTranslated()
        End Get
    End Property

    Public Overrides Function MapPath(virtualPath As String) As String
        Return Path.Combine(Root, virtualPath.TrimStart("/"c))
    End Function

    ' A database made from the shipped schema, at the site path /Sytavex.db.
    Public Function NewDatabase() As String
        Dim file = MapPath("/Sytavex.db")
        Using db As New SqliteConnection("Data Source=" & file)
            db.Open()
            Using command As New SqliteCommand(IO.File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Schema.sql")), db)
                command.ExecuteNonQuery()
            End Using
        End Using
        Return file
    End Function
End Class

' The page that carries the includes: the settings and the connection they read and set late-bound.
Public Class TestHost
    Public Safe_Date, conn, Creat_ContClass
    Public Web_Name, Web_Url, Web_Logo, Web_Desc, Web_Keywords, Foot_ECopyRight, Foot_CopyRight, Foot_Cert
End Class
