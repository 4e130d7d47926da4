' Stand-in for the Jet OLE DB provider (Microsoft.Jet.OLEDB.4.0), which can't be had here: the connection opens the data
' file named by "Data Source=" with SQLite (Mono.Data.Sqlite). The password part is accepted as given.
Option Strict On
Option Explicit On

Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Inherits DbConnection

        Private cnnStr As String = ""
        Friend Inner As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return cnnStr
            End Get
            Set(ByVal value As String)
                ' Any text is kept without parsing, whereas the real connection parses and
                ' validates the string when it is set and throws ArgumentException for a bad one.
                cnnStr = If(value, "")
            End Set
        End Property

        ''' <summary>The file named by Data Source, with the separators of this system.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim b As New DbConnectionStringBuilder With {.ConnectionString = cnnStr}
                Dim o As Object = Nothing
                If Not b.TryGetValue("Data Source", o) Then Return ""
                Return CStr(o).Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                ' This value is fixed whether the connection is open or closed, whereas the real
                ' property throws InvalidOperationException while the connection is closed.
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(Inner Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Public Overrides Sub Open()
            If Inner IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim file As String = DataSource
            ' Jet opens an existing file only.
            If Not IO.File.Exists(file) Then Throw New InvalidOperationException("Could not find file '" & file & "'.")
            Dim b As New SqliteConnectionStringBuilder With {.DataSource = file, .FailIfMissing = True}
            Dim c As New SqliteConnection(b.ConnectionString)
            c.Open()
            ' No StateChange event fires here on open or close, unlike the real connection.
            Inner = c
        End Sub

        Public Overrides Sub Close()
            If Inner Is Nothing Then Return
            Inner.Close()
            Inner.Dispose()
            Inner = Nothing
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
            ' Jet supports transactions through the real connection, but this stub refuses every
            ' one.
            Throw New NotSupportedException()
        End Function

        ''' <summary>Whether a column of a table is a Date/Time column.</summary>
        Friend Function IsDateColumn(ByVal table As String, ByVal column As String) As Boolean
            Using cmd As New SqliteCommand("PRAGMA table_info(" & JetSql.SqlString(table) & ")", Inner)
                Using r As SqliteDataReader = cmd.ExecuteReader()
                    While r.Read()
                        If String.Equals(CStr(r("name")), column, StringComparison.OrdinalIgnoreCase) Then
                            Return OleDbDataReader.JetType(CStr(r("type"))) Is GetType(Date)
                        End If
                    End While
                End Using
            End Using
            Return False
        End Function
    End Class
End Namespace
