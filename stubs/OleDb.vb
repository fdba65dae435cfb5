' Stand-in for System.Data.OleDb. Mono does not implement OleDb (every call throws
' NotImplementedException) and the Access engine is a Windows DLL. This keeps the names that
' VisorCocina uses and hands the work to SQLite through Mono.Data.Sqlite: the file named by
' "Data Source=" in the Access connection string is opened as a SQLite database.
Imports Mono.Data.Sqlite

Namespace System.Data.OleDb

    Public Class OleDbConnection
        Public Property ConnectionString As String
        Private sqlite As SqliteConnection

        Public Sub New(cadena As String)
            ConnectionString = cadena
        End Sub

        ''' <summary>The file of "Data Source=", with a \ taken as a folder separator.</summary>
        Public ReadOnly Property DataSource As String
            Get
                Return Valor("Data Source").Replace("\", "/")
            End Get
        End Property

        Public ReadOnly Property Database As String
            Get
                Return Valor("Initial Catalog")
            End Get
        End Property

        Private Function Valor(clave As String) As String
            For Each parte As String In ConnectionString.Split(";"c)
                Dim igual As Integer = parte.IndexOf("="c)
                If igual > 0 AndAlso String.Equals(parte.Substring(0, igual).Trim(), clave, StringComparison.OrdinalIgnoreCase) Then
                    Return parte.Substring(igual + 1).Trim()
                End If
            Next
            Return ""
        End Function

        ''' <summary>Like Access, a missing database file is an error, not a new empty file.</summary>
        Public Sub Open()
            sqlite = New SqliteConnection("Data Source=" & DataSource & ";FailIfMissing=True")
            sqlite.Open()
        End Sub

        Public Sub Close()
            If sqlite IsNot Nothing Then sqlite.Close()
        End Sub

        ''' <summary>A command for sql with the values bound in order to its ? marks, as OleDb binds them.</summary>
        Friend Function Comando(sql As String, valores As Object()) As SqliteCommand
            Dim cmd As New SqliteCommand(sql, sqlite)
            For Each v As Object In valores
                cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
            Next
            Return cmd
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly lector As SqliteDataReader

        Friend Sub New(lector As SqliteDataReader)
            Me.lector = lector
        End Sub

        Public Function Read() As Boolean
            Return lector.Read()
        End Function

        Public Sub Close()
            lector.Close()
        End Sub

        ''' <summary>The value of the named column of the current row; DBNull for a null.</summary>
        Default Public ReadOnly Property Item(columna As String) As Object
            Get
                Return lector(columna)
            End Get
        End Property
    End Class

End Namespace
