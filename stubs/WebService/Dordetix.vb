' Stand-in for the maker's data web service myWebService/bisplservice.asmx (the program's proxy
' Dordetix, used as MyWs): it runs the SQL the program sends on the SQL Server named by the
' ConnectionString setting of Web.config, and keeps the machine each party last logged in from.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Web
Imports System.Web.Services

<WebService([Namespace]:="http://localhost/Hello/dordetix")>
<WebServiceBinding(Name:="DordetixSoap", [Namespace]:="http://localhost/Hello/dordetix")>
Public Class Dordetix
    Inherits WebService

    Private Shared ReadOnly ValidLock As New Object

    ' The Dsn names the catalog; UID and Pwd go in where the setting asks for them.
    Private Function Open(ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As SqlConnection
        Dim cnn As New SqlConnection(String.Format(System.Configuration.ConfigurationManager.AppSettings("ConnectionString"), Dsn, UID, Pwd))
        cnn.Open()
        Return cnn
    End Function

    Private Function Command(ByVal cnn As SqlConnection, ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, cnn)
        cmd.CommandTimeout = 300
        Return cmd
    End Function

    <WebMethod()>
    Public Function FireQuery(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As Boolean
        Try
            Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
                Command(cnn, Query).ExecuteNonQuery()
            End Using
            Return True
        Catch ex As SqlException
            Return False
        End Try
    End Function

    ' Fills the table TbName of the DataSet handed in, as a data adapter's Fill does, and hands it back.
    <WebMethod()>
    Public Function RetrData(ByRef ds As DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As Object
        If ds Is Nothing Then ds = New DataSet
        Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
            Return New SqlDataAdapter(Command(cnn, Query)).Fill(ds, TbName)
        End Using
    End Function

    ' Writes the added and changed rows of the table TbName; ErrMsg is empty on success.
    <WebMethod()>
    Public Function SaveData(ByVal ds As DataSet, ByVal TbName As String, ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByRef ErrMsg As String) As Object
        ErrMsg = ""
        Dim written As Integer = 0
        Try
            Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
                For Each row As DataRow In ds.Tables(TbName).Rows
                    If row.RowState = DataRowState.Added Then
                        InsertRow(cnn, TbName, row)
                        written += 1
                    ElseIf row.RowState = DataRowState.Modified Then
                        UpdateRow(cnn, TbName, row)
                        written += 1
                    End If
                Next
            End Using
        Catch ex As Exception
            ErrMsg = ex.Message
        End Try
        Return written
    End Function

    ' Columns left null are left out, so that the table's defaults apply.
    Private Sub InsertRow(ByVal cnn As SqlConnection, ByVal TbName As String, ByVal row As DataRow)
        Dim cmd As SqlCommand = Command(cnn, "")
        Dim names As New List(Of String), values As New List(Of String)
        For Each col As DataColumn In row.Table.Columns
            If Not IsDBNull(row(col)) Then
                names.Add(col.ColumnName)
                values.Add("@p" & cmd.Parameters.Count)
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, row(col))
            End If
        Next
        cmd.CommandText = "Insert Into " & TbName & " (" & String.Join(",", names) & ") Values (" & String.Join(",", values) & ")"
        cmd.ExecuteNonQuery()
    End Sub

    ' Sets the changed columns of the row whose columns all still hold the values read.
    Private Sub UpdateRow(ByVal cnn As SqlConnection, ByVal TbName As String, ByVal row As DataRow)
        Dim cmd As SqlCommand = Command(cnn, "")
        Dim sets As New List(Of String), wheres As New List(Of String)
        For Each col As DataColumn In row.Table.Columns
            Dim before As Object = row(col, DataRowVersion.Original), after As Object = row(col, DataRowVersion.Current)
            If Not before.Equals(after) Then
                sets.Add(col.ColumnName & "=@p" & cmd.Parameters.Count)
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, after)
            End If
            If IsDBNull(before) Then
                wheres.Add(col.ColumnName & " Is Null")
            Else
                wheres.Add(col.ColumnName & "=@p" & cmd.Parameters.Count)
                cmd.Parameters.AddWithValue("@p" & cmd.Parameters.Count, before)
            End If
        Next
        If sets.Count = 0 Then Return
        cmd.CommandText = "Update " & TbName & " Set " & String.Join(",", sets) & " Where " & String.Join(" And ", wheres)
        If cmd.ExecuteNonQuery() = 0 Then Throw New DBConcurrencyException("Concurrency violation: the UpdateCommand affected 0 of the expected 1 records.")
    End Sub

    ' The first value of the answer, as text ("" for none or null).
    <WebMethod()>
    Public Function GetData(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As String
        Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
            Dim value As Object = Command(cnn, Query).ExecuteScalar()
            If value Is Nothing Then Return ""
            Return value.ToString()
        End Using
    End Function

    ' The answer as modCon.CreateTable reads it: "name;...;|TYPE;...;|value;...;|" and a "value;...;|"
    ' per row, TYPE one of VARCHAR, CHAR, NUMERIC, INTEGER (read back as String, String, Double, Int16).
    <WebMethod()>
    Public Function GetRow(ByVal Query As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String) As String
        Dim answer As New Text.StringBuilder
        Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
            Using reader As SqlDataReader = Command(cnn, Query).ExecuteReader()
                Dim types(reader.FieldCount - 1) As String
                For i As Integer = 0 To reader.FieldCount - 1
                    answer.Append(reader.GetName(i)).Append(";")
                Next
                answer.Append("|")
                For i As Integer = 0 To reader.FieldCount - 1
                    Select Case Type.GetTypeCode(reader.GetFieldType(i))
                        Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32
                            types(i) = "INTEGER"
                        Case TypeCode.Int64, TypeCode.Decimal, TypeCode.Double, TypeCode.Single
                            types(i) = "NUMERIC"
                        Case Else
                            types(i) = If(reader.GetDataTypeName(i).ToLowerInvariant().EndsWith("char") AndAlso Not reader.GetDataTypeName(i).ToLowerInvariant().EndsWith("varchar"), "CHAR", "VARCHAR")
                    End Select
                    answer.Append(types(i)).Append(";")
                Next
                answer.Append("|")
                While reader.Read()
                    For i As Integer = 0 To reader.FieldCount - 1
                        If reader.IsDBNull(i) Then
                            ' A number column cannot take "", so a null number is sent as 0.
                            answer.Append(If(types(i) = "INTEGER" OrElse types(i) = "NUMERIC", "0", ""))
                        Else
                            answer.Append(reader.GetValue(i).ToString().Replace(";", ",").Replace("|", "/"))
                        End If
                        answer.Append(";")
                    Next
                    answer.Append("|")
                End While
            End Using
        End Using
        Return answer.ToString()
    End Function

    ' Card login: "OK" for a card that has been issued (marked logged in), a message otherwise.
    <WebMethod()>
    Public Function Login(ByVal CardNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String) As String
        Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
            Dim cmd As SqlCommand = Command(cnn, "Update M_CardIssue Set LoginStatus='Y' Where CodeNo=@CodeNo")
            cmd.Parameters.AddWithValue("@CodeNo", CardNo)
            If cmd.ExecuteNonQuery() = 0 Then Return "This card is not issued: " & CardNo
        End Using
        Return "OK"
    End Function

    ' Login by code: "OK" for an active user, a message otherwise.
    <WebMethod()>
    Public Function LoginWithoutCard(ByVal CodeNo As String, ByVal Dsn As String, ByVal UID As String, ByVal Pwd As String, ByVal VersionNo As String) As String
        Using cnn As SqlConnection = Open(Dsn, UID, Pwd)
            Dim cmd As SqlCommand = Command(cnn, "Select Count(*) From M_UserMaster Where FCode=@FCode And Status='Y'")
            cmd.Parameters.AddWithValue("@FCode", CodeNo)
            If CInt(cmd.ExecuteScalar()) = 0 Then Return "Not an active user: " & CodeNo
        End Using
        Return "OK"
    End Function

    ' The machine serial each party last logged in from: one "party<TAB>serial" line each in
    ' App_Data/validlogins.txt.
    Private Function ValidFile() As String
        Return Server.MapPath("~/App_Data/validlogins.txt")
    End Function

    Private Function ReadValid() As Dictionary(Of String, String)
        Dim logins As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        If File.Exists(ValidFile()) Then
            For Each line As String In File.ReadAllLines(ValidFile())
                Dim parts() As String = line.Split(ControlChars.Tab)
                If parts.Length = 2 Then logins(parts(0)) = parts(1)
            Next
        End If
        Return logins
    End Function

    <WebMethod()>
    Public Function SetValid(ByVal Sno As Long, ByVal PCode As String) As Boolean
        SyncLock ValidLock
            Dim logins As Dictionary(Of String, String) = ReadValid()
            logins(Trim(PCode)) = Sno.ToString()
            Directory.CreateDirectory(Path.GetDirectoryName(ValidFile()))
            File.WriteAllLines(ValidFile(), logins.Select(Function(p) p.Key & ControlChars.Tab & p.Value).ToArray())
        End SyncLock
        Return True
    End Function

    ' False, with a message in Location, when the party's last login came from another machine.
    <WebMethod()>
    Public Function GetValid(ByVal Sno As String, ByVal PCode As String, ByRef Location As String) As Boolean
        Dim last As String = Nothing
        SyncLock ValidLock
            ReadValid().TryGetValue(Trim(PCode), last)
        End SyncLock
        If last IsNot Nothing AndAlso last <> Trim(Sno) Then
            Location = "The last login of " & PCode & " came from machine " & last & "."
            Return False
        End If
        Location = ""
        Return True
    End Function

    <WebMethod()>
    Public Function GetIp() As String
        Return Context.Request.UserHostAddress
    End Function
End Class
