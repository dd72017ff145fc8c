Option Strict Off
Option Explicit On
Partial Public Class frmnNewUser
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' MyFlag stays 0 until LoadBranch has bound the combo's data source, so the
    ''' SelectedIndexChanged handler ignores selection changes raised while the binding is being set
    ''' up.
    ''' </summary>
    Dim MyFlag As Integer
    ''' <summary>
    ''' PGId holds the GroupId that GetGroup last found, and SaveRecord writes it into the user row.
    ''' It is still 0 if no lookup has matched yet.
    ''' </summary>
    Dim PGId As Integer
    Dim Flag As Integer
    ''' <summary>
    ''' Get_OldPassword fills OldPassword. Both cmdSave_Click and txtUserName_Leave compare the
    ''' trimmed old-password entry against it. It stays Nothing when no user row matched.
    ''' </summary>
    Dim OldPassword As String
    ''' <summary>
    ''' The loaded image is kept here so the Disposed handler can release it.
    ''' </summary>
    Dim BgImage As Image

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs path() first, then puts the two panels and the form itself into slots 1 to 3 of the
    ''' shared ctr array, which is the layout BackImage reads.
    ''' </summary>
    Private Sub CtrImg()
        path()
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the file once and gives the same Image instance to all three controls in ctr.
    ''' Image.FromFile throws if the file is missing or is not a valid image.
    ''' </summary>
    Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object)
        BgImage = Image.FromFile(imgpath)
        ctr(1).BackgroundImage = BgImage
        ctr(2).BackgroundImage = BgImage
        ctr(3).BackgroundImage = BgImage
    End Function

    ''' <summary>
    ''' Releases the shared background image. Setting the field to Nothing stops a second Dispose
    ''' call on the same object.
    ''' </summary>
    Private Sub frmnNewUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        If BgImage IsNot Nothing Then
            BgImage.Dispose()
            BgImage = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Row 0 is the header row. Column 0 gets no caption, so four columns give three labelled ones.
    ''' </summary>
    Private Sub LoadGridProperty()
        With dtInward
            .Cols = 4
            .Cell(0, 1).Text = "User Code"
            .Cell(0, 2).Text = "Password"
            .Cell(0, 3).Text = "Status"
        End With
    End Sub
    ''' <summary>
    ''' Copies active users into grid rows from 1 onward and keeps row 0 as the header. With 3
    ''' result rows, Rows becomes 4 and j runs 1, 2, 3. After the third row j becomes 4, which
    ''' equals Rows, so the method exits.
    ''' </summary>
    Private Sub LoadGrid()
        Dim TempDs As New DataSet
        Dim Temqty As Double
        Dim SRate As Double
        Dim i, j, k As Integer
        Dim Tmp$
        ' "CurStock" is only the DataSet table name used to read the result back.
        Tmp = "Select * from M_UserMaster Where Status='Y'"
        MyWs.RetrData(TempDs, "CurStock", Tmp, DsnName, UserName, Passw)
        If TempDs.Tables("CurStock").Rows.Count > 0 Then
            j = 1
            For i = 0 To TempDs.Tables("CurStock").Rows.Count - 1
                dtInward.Rows = TempDs.Tables("CurStock").Rows.Count + 1
                With dtInward
                    .Cell(j, 1).Text = TempDs.Tables("CurStock").Rows(i).Item("FCode")
                    .Cell(j, 2).Text = TempDs.Tables("CurStock").Rows(i).Item("Passw")
                    .Cell(j, 3).Text = TempDs.Tables("CurStock").Rows(i).Item("Status")
                End With
                j = j + 1
                If j = dtInward.Rows Then Exit Sub
            Next
        End If
    End Sub
    ''' <summary>
    ''' Binds active ledger entries in groups 1, 2, 3, 4 and 7. The combo shows PartyName and its
    ''' SelectedValue is PartyCode. MyFlag is set only after the binding succeeds.
    ''' </summary>
    Private Sub LoadBranch()
        Dim TempDs As New DataSet
        Dim i As Integer
        Dim Tmp$
        Tmp = "Select * from M_LedgerMaster where GroupId in(1,2,3,4,7) and ActiveStatus='Y'"
        MyWs.RetrData(TempDs, "M_LedgerMaster", Tmp, DsnName, UserName, Passw)
        Try
            cmbBranch.DataSource = TempDs.Tables("M_LedgerMaster")
            cmbBranch.DisplayMember = "PartyName"
            cmbBranch.ValueMember = "PartyCode"
            MyFlag = 1
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Doubling each quote keeps the value inside the SQL literal, so O'Neil is sent as O''Neil.
    ''' The result goes into PGId, which keeps its earlier value when no ledger row matches.
    ''' </summary>
    Private Function GetGroup(ByVal PCode As String)
        Dim TempDs As New DataSet
        Dim Tmp As String
        Tmp = "Select GroupId from M_LedgerMaster where PartyCode='" & Replace(PCode, "'", "''") & "'"
        MyWs.RetrData(TempDs, "Master", Tmp, DsnName, UserName, Passw)
        If TempDs.Tables("Master").Rows.Count > 0 Then
            PGId = TempDs.Tables("Master").Rows(0).Item("GroupId")
        End If
    End Function

    Private Sub frmnNewUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        ' The user code must be in the text box before Get_OldPassword runs, because that method
        ' builds its query from txtUserCode.Text.
        Me.txtUserCode.Text = SoldCode
        Me.Get_OldPassword()
        GetGroup(SoldCode)
    End Sub

    Private Sub cmbBranch_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbBranch.SelectedIndexChanged
        If MyFlag = 1 Then
            ' Copies the chosen PartyCode into the user code and refreshes PGId for the next save,
            ' then Tab moves focus on.
            Me.txtUserCode.Text = cmbBranch.SelectedValue
            GetGroup(Me.txtUserCode.Text)
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' Looks up the row whose BranchCode and FCode both equal the user code, then updates that row
    ''' or builds a new one. The same query text goes to SaveData.
    ''' </summary>
    Private Sub SaveRecord()
        Dim tempdr As DataRow
        Dim TempDs As New DataSet
        Dim tmp As String
        Dim Styp As String
        Try
            tmp = "Select * from M_UserMaster where BranchCode='" & Replace(Me.txtUserCode.Text, "'", "''") & "' and FCode='" & Replace(Me.txtUserCode.Text, "'", "''") & "'"
            MyWs.RetrData(TempDs, "M_UserMaster", tmp, DsnName, UserName, Passw)
            If TempDs.Tables("M_UserMaster").Rows.Count > 0 Then
                tempdr = TempDs.Tables("M_UserMaster").Rows(0)
            Else
                tempdr = TempDs.Tables("M_UserMaster").NewRow
            End If
            With tempdr
                .Item("BranchCode") = Me.txtUserCode.Text
                .Item("FCode") = Me.txtUserCode.Text
                .Item("Passw") = Me.txtPwd.Text
                .Item("Status") = "Y"
                .Item("GroupId") = PGId
            End With
            ' A new row must be added to the table before saving. A matched row already belongs to
            ' the table.
            If TempDs.Tables("M_UserMaster").Rows.Count = 0 Then
                tempdr.Item("FCode") = Me.txtUserCode.Text
                TempDs.Tables("M_UserMaster").Rows.Add(tempdr)
            Else
                tempdr.Item("FCode") = Me.txtUserCode.Text
            End If
            MyWs.SaveData(TempDs, "M_UserMaster", tmp, DsnName, UserName, Passw, Styp)

            ' An empty Styp after SaveData is taken as success. Any other text is shown as the
            ' message.
            If Styp = "" Then
                MsgBox("Password Changed Successfully.", MsgBoxStyle.Information, "Changed!!!")
                Me.Close()
            Else
                MsgBox(Styp)
            End If
            Clear()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Save stays disabled with a wait cursor until whichever branch finishes. The checks run in
    ''' order: old password blank, old password mismatch (compared trimmed), then new password
    ''' blank. The new password is saved untrimmed.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Me.cmdSave.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Me.txtUserName.Text = "" Then
            MsgBox("Please Enter Old Password.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "...Blank")
            Me.txtUserName.SelectAll()
            Me.txtUserName.Focus()
        ElseIf OldPassword <> Trim(Me.txtUserName.Text) Then
            MsgBox("Invalid Password.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Invalid!!!")
            Me.txtUserName.SelectAll()
            Me.txtUserName.Focus()
        ElseIf Me.txtPwd.Text = "" Then
            MsgBox("Please Enter Password First.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "...Blank")
            Me.txtPwd.SelectAll()
            Me.txtPwd.Focus()
        Else
            SaveRecord()
        End If
        Me.cmdSave.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike the selection handler, this neither checks MyFlag nor refreshes PGId.
    ''' </summary>
    Private Sub cmbBranch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbBranch.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.txtUserCode.Text = cmbBranch.SelectedValue
            SendKeys.Send("{Tab}")
        End If
    End Sub
    ''' <summary>
    ''' The fields are emptied, then the user code is restored from SoldCode, so it never ends up
    ''' blank.
    ''' </summary>
    Private Sub Clear()
        Me.txtUserCode.Text = ""
        Me.txtPwd.Text = ""
        Me.txtUserName.Text = ""
        Me.txtUserCode.Text = SoldCode
        Me.txtUserName.Focus()
    End Sub

    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub Get_OldPassword()
        Dim TempDs As New DataSet
        Dim tmp As String
        Try
            tmp = "Select * From M_UserMaster Where BranchCode='" & Replace(Me.txtUserCode.Text, "'", "''") & "' And FCode='" & Replace(Me.txtUserCode.Text, "'", "''") & "'"
            MyWs.RetrData(TempDs, "GetOldPwd", tmp, DsnName, UserName, Passw)
            If TempDs.Tables("GetOldPwd").Rows.Count > 0 Then
                ' When no row matches, OldPassword keeps its previous value.
                OldPassword = TempDs.Tables("GetOldPwd").Rows(0).Item("Passw")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub txtUserName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserName.Leave
        ' A blank entry lets the user leave the field without a message. A mismatch is reported
        ' and focus returns to the field.
        If Me.txtUserName.Text = "" Then Exit Sub
        If OldPassword = Trim(Me.txtUserName.Text) Then
            Exit Sub
        End If
        MsgBox("Invalid Password.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Invalid!!!")
        Me.txtUserName.SelectAll()
        Me.txtUserName.Focus()
    End Sub
End Class
