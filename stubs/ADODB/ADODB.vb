' Stand-in for the ADO COM library (ADODB and ADOX): there is no COM and no Jet here. It keeps the
' database in the SQLite file that the connection string's Data Source names, through Mono's SQLite
' provider, and maps Jet's dialect in the SQL it is given.
Imports System.Collections.Generic
Imports System.Data
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace ADODB

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Connection
        Friend Db As SqliteConnection

        Public ReadOnly Property State As ObjectStateEnum
            Get
                If Db IsNot Nothing AndAlso Db.State = ConnectionState.Open Then Return ObjectStateEnum.adStateOpen
                Return ObjectStateEnum.adStateClosed
            End Get
        End Property

        Public Sub Open(ByVal connectionString As String)
            Db = New SqliteConnection("Data Source=" & DataSource(connectionString))
            Db.Open()
        End Sub

        Public Sub Close()
            Db.Close()
            Db = Nothing
        End Sub

        Public Sub Execute(ByVal sql As String)
            Using cmd As New SqliteCommand(FromJet(sql), Db)
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>The file named by Data Source, with Windows separators turned to this system's.</summary>
        Friend Shared Function DataSource(ByVal connectionString As String) As String
            Dim m As Match = Regex.Match(connectionString, "Data Source=([^;]*)", RegexOptions.IgnoreCase)
            Return m.Groups(1).Value.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        ''' <summary>Jet's column types become SQLite's; bracketed names pass as they are.</summary>
        Friend Shared Function FromJet(ByVal sql As String) As String
            sql = Regex.Replace(sql, "\bAUTOINCREMENT\s+PRIMARY\s+KEY\b", "INTEGER PRIMARY KEY AUTOINCREMENT", RegexOptions.IgnoreCase)
            sql = Regex.Replace(sql, "\bTEXT\(\d+\)", "TEXT", RegexOptions.IgnoreCase)
            Return Regex.Replace(sql, "\bMEMO\b", "TEXT", RegexOptions.IgnoreCase)
        End Function
    End Class

    Public Class Field
        Public Property Value As Object
    End Class

    Public Class Fields
        Friend ReadOnly Items As New Dictionary(Of String, Field)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal name As String) As Field
            Get
                Return Items(name)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Reads every row of its query at Open. AddNew + Update inserts a row, Update on a read row
    ''' writes it back by rowid, and Delete removes the current row.
    ''' </summary>
    Public Class Recordset
        Private con As Connection
        Private table As String
        Private columns As New List(Of String)
        Private rows As New List(Of Object())
        Private position As Integer
        Private adding As Boolean
        Private current As Fields

        Public ReadOnly Property EOF As Boolean
            Get
                Return position >= rows.Count
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return current
            End Get
        End Property

        Public Sub Open(ByVal source As String, ByVal activeConnection As Connection, ByVal cursorType As Integer, ByVal lockType As Integer)
            con = activeConnection
            table = Regex.Match(source, "\bfrom\s+\[?(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
            Dim sql As String = Regex.Replace(source, "^\s*select\s+\*", "select rowid as [__rowid], *", RegexOptions.IgnoreCase)
            Using cmd As New SqliteCommand(sql, con.Db), reader As SqliteDataReader = cmd.ExecuteReader()
                For i As Integer = 1 To reader.FieldCount - 1
                    columns.Add(reader.GetName(i))
                Next
                While reader.Read()
                    Dim values(reader.FieldCount - 1) As Object
                    reader.GetValues(values)
                    rows.Add(values)
                End While
            End Using
            position = 0
            Load()
        End Sub

        Public Sub MoveNext()
            position += 1
            Load()
        End Sub

        Public Sub AddNew()
            adding = True
            current = New Fields()
            For Each c As String In columns
                current.Items(c) = New Field With {.Value = DBNull.Value}
            Next
        End Sub

        Public Sub Update()
            Using cmd As New SqliteCommand(con.Db)
                Dim names As New List(Of String)
                For Each c As String In columns
                    If adding AndAlso IsDBNull(current(c).Value) Then Continue For
                    names.Add(c)
                    cmd.Parameters.AddWithValue("@p" & names.Count, current(c).Value)
                Next
                Dim marks As New List(Of String)
                For i As Integer = 1 To names.Count
                    marks.Add(If(adding, "@p" & i, "[" & names(i - 1) & "]=@p" & i))
                Next
                If adding Then
                    cmd.CommandText = "insert into [" & table & "] ([" & String.Join("],[", names) & "]) values (" & String.Join(",", marks) & ")"
                Else
                    cmd.CommandText = "update [" & table & "] set " & String.Join(",", marks) & " where rowid=@rowid"
                    cmd.Parameters.AddWithValue("@rowid", rows(position)(0))
                End If
                cmd.ExecuteNonQuery()
            End Using
            adding = False
        End Sub

        Public Sub Delete(Optional ByVal affectRecords As Integer = 1)
            Using cmd As New SqliteCommand("delete from [" & table & "] where rowid=@rowid", con.Db)
                cmd.Parameters.AddWithValue("@rowid", rows(position)(0))
                cmd.ExecuteNonQuery()
            End Using
        End Sub

        Public Sub Close()
            rows.Clear()
            current = Nothing
        End Sub

        Private Sub Load()
            If EOF Then
                current = Nothing
                Return
            End If
            current = New Fields()
            For i As Integer = 0 To columns.Count - 1
                current.Items(columns(i)) = New Field With {.Value = rows(position)(i + 1)}
            Next
        End Sub
    End Class

End Namespace

Namespace ADOX

    Public Class Catalog
        ''' <summary>Creates the empty database file that the connection string names.</summary>
        Public Sub Create(ByVal connectionString As String)
            SqliteConnection.CreateFile(ADODB.Connection.DataSource(connectionString))
        End Sub
    End Class

End Namespace
