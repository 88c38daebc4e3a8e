' Stand-in for System.Data.OleDb with the Microsoft Jet 4.0 OLE DB provider, a Windows component
' that Mono does not implement. It keeps only the members the program calls and hands the work to
' System.Data.SQLite: the .mdb and .ci files it opens are plain SQLite files.
Imports System.Data.SQLite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' A connection to the file named by Data Source in the connection string. As with Jet, the
    ''' file must already exist.
    ''' </summary>
    Public Class OleDbConnection
        Public Property ConnectionString As String
        Friend conn As SQLiteConnection
        Friend ReadOnly lettori As New List(Of OleDbDataReader)

        Public ReadOnly Property State As ConnectionState
            Get
                If conn Is Nothing Then Return ConnectionState.Closed
                Return conn.State
            End Get
        End Property

        ''' <summary>
        ''' FailIfMissing keeps SQLite from creating an empty file where Jet would fail. Jet also
        ''' fails on a file that is not a database, which SQLite finds only at its first statement,
        ''' so one is run here.
        ''' </summary>
        Public Sub Open()
            Dim cs As New Common.DbConnectionStringBuilder With {.ConnectionString = ConnectionString}
            Dim b As New SQLiteConnectionStringBuilder With {.DataSource = CStr(cs("Data Source")), .FailIfMissing = True}
            conn = New SQLiteConnection(b.ConnectionString)
            conn.Open()
            Try
                Using cmd As New SQLiteCommand("PRAGMA schema_version", conn)
                    cmd.ExecuteScalar()
                End Using
            Catch
                conn.Close()
                Throw
            End Try
        End Sub

        ''' <summary>As with Jet, closing the connection closes the readers left open on it.</summary>
        Public Sub Close()
            For Each r As OleDbDataReader In lettori
                If Not r.IsClosed Then r.Close()
            Next
            lettori.Clear()
            If conn IsNot Nothing Then conn.Close()
        End Sub

        Public Sub Dispose()
            If conn IsNot Nothing Then conn.Dispose()
            conn = Nothing
        End Sub
    End Class

    ''' <summary>
    ''' The parameters of a command. Jet binds them by position, in the order they are added;
    ''' the names are kept only because SQLite binds a named marker such as @filtro by name.
    ''' </summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly nomi As New List(Of String)
        Friend ReadOnly valori As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            nomi.Add(parameterName)
            valori.Add(value)
        End Sub

        Public Sub Clear()
            nomi.Clear()
            valori.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' A SQL statement on an OleDbConnection. Each Execute runs it as a new SQLite command, so
    ''' the text can change while a reader from an earlier run is still open. The SQLite command
    ''' is disposed when done (for a reader, when it is closed): a command left undisposed keeps
    ''' the file open after the connection is closed.
    ''' </summary>
    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Try
                Using cmd As SQLiteCommand = comando()
                    Return cmd.ExecuteNonQuery()
                End Using
            Catch ex As SQLiteException When ex.Message.Contains("no such table: ")
                Throw tabellaMancante(ex)
            End Try
        End Function

        Public Function ExecuteScalar() As Object
            Try
                Using cmd As SQLiteCommand = comando()
                    Return cmd.ExecuteScalar()
                End Using
            Catch ex As SQLiteException When ex.Message.Contains("no such table: ")
                Throw tabellaMancante(ex)
            End Try
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Try
                Dim cmd As SQLiteCommand = comando()
                Dim r As New OleDbDataReader(cmd.ExecuteReader(), cmd)
                Connection.lettori.RemoveAll(Function(x) x.IsClosed)
                Connection.lettori.Add(r)
                Return r
            Catch ex As SQLiteException When ex.Message.Contains("no such table: ")
                Throw tabellaMancante(ex)
            End Try
        End Function

        ''' <summary>
        ''' SQLite maps a named parameter to a ? marker by its position when no marker has its
        ''' name, so the parameters are passed with their names in the order they were added.
        ''' </summary>
        Private Function comando() As SQLiteCommand
            Dim cmd As New SQLiteCommand(CommandText, Connection.conn)
            For i As Integer = 0 To Parameters.valori.Count - 1
                cmd.Parameters.AddWithValue(Parameters.nomi(i), Parameters.valori(i))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The program recognises a missing table only by Jet's Italian message, so SQLite's
        ''' "no such table: X" is given in that wording. Other errors pass unchanged.
        ''' </summary>
        Private Shared Function tabellaMancante(ByVal ex As SQLiteException) As Exception
            Dim tabella As String = ex.Message.Substring(ex.Message.IndexOf("no such table: ") + 15).Trim
            Return New Exception("Il modulo di gestione di database di Microsoft Jet non è in grado di trovare la tabella di input o la query '" & tabella & "'. Verificare che esista e che il nome sia digitato correttamente.", ex)
        End Function
    End Class

    ''' <summary>
    ''' The rows of a query, read forward only. Item gives a column by name or by index.
    ''' </summary>
    Public Class OleDbDataReader
        Private ReadOnly rs As SQLiteDataReader
        Private ReadOnly cmd As SQLiteCommand

        Friend Sub New(ByVal rs As SQLiteDataReader, ByVal cmd As SQLiteCommand)
            Me.rs = rs
            Me.cmd = cmd
        End Sub

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return rs(name)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return rs(ordinal)
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rs.HasRows
            End Get
        End Property

        Public ReadOnly Property IsClosed As Boolean
            Get
                Return rs.IsClosed
            End Get
        End Property

        Public Function Read() As Boolean
            Return rs.Read()
        End Function

        Public Sub Close()
            rs.Close()
            cmd.Dispose()
        End Sub
    End Class

End Namespace
