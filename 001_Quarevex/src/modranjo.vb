Imports System.Data.OleDb
Imports ADOX
Module modranjo
    Public Constr As String
    Public PSDRRDD As String
    Public adcon As New ADODB.Connection
    Public FILE2BLCKTYPE As String
    Public audioEX As String
    Public docEX As String
    Public videoEX As String
    Public picEX As String
    Public proEX As String
    Public loadingdone As Integer
    Public Sub Connec()
        'Connect and if file not exists create new...
        If adcon.State = ADODB.ObjectStateEnum.adStateOpen Then adcon.Close()
        ' The database sits beside the executable, so the program folder must be writable the
        ' first time it is created.
        Dim str As String = Application.StartupPath & "\db21412197.mdb"
        If System.IO.File.Exists(str) Then
            Constr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
             "Data Source=" & str & ";Persist Security Info=False;" & _
             "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
            adcon.Open(Constr)
        Else
            Dim cat As New ADOX.Catalog
            cat.Create("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & str)
            cat = Nothing
            Constr = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
               "Data Source=" & str & ";Persist Security Info=False;" & _
               "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
            adcon.Open(Constr)
            ' Tables are created only when the file was absent; an existing file is expected to
            ' hold them already.
            adcon.Execute("CREATE TABLE TBLMDATA ([filetype] TEXT(50),[name] TEXT(50),[location] MEMO, [users] TEXT(50),[locktype] TEXT(50),[time] TIMESTAMP,[extensions] TEXT(50),[status] TEXT(50),[id] AUTOINCREMENT PRIMARY KEY)")
            adcon.Execute("CREATE TABLE TBLPSWD ([pswd] TEXT(50))")
            adcon.Execute("CREATE TABLE TNLFTYPE ([audio] TEXT(50),[video] TEXT(50),[doc] TEXT(50),[pro] TEXT(50),[pics] TEXT(50),[id] AUTOINCREMENT PRIMARY KEY)")
            Dim rs As New ADODB.Recordset
            Dim sql As String
            sql = "select * from TBLPSWD"
            ' Cursor type 1 and lock type 3 give a keyset, optimistic recordset, which AddNew and
            ' Update need.
            rs.Open(sql, adcon, 1, 3)
            rs.AddNew()
            ' Seeds the single starting password row in TBLPSWD.
            rs.Fields("pswd").value = "54546"
            rs.Update()

            rs.Close()
            rs = Nothing

        End If
    End Sub

End Module
