Imports System.Data.SqlClient
Public Class frmMaster

    ''' <summary>
    ''' Nine column names used in this order by FillList, both as DataTable columns and as ListView
    ''' headers, and by LoadItems, where the first eight become search categories. They are filled
    ''' in frmMaster_Load, so both of those methods depend on the form having loaded first.
    ''' </summary>
    Dim Displayfld(8) As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "VARIABLES"
    ''' <summary>
    ''' Picks the branch SaveRecord takes. It also decides whether the Enter handlers run the
    ''' duplicate-name check and party-code generation. False means a new party is being entered and
    ''' True means an existing row is being edited. Ctrl+N in the list sets it back to False.
    ''' </summary>
    Dim ModeModify As Boolean '= False = INSERT MODE; True = 'Modify Mode

    Dim LDepot() As String
    Dim LReq() As String
    Dim LDistrict() As String
    Dim LCity() As String
    Dim LState() As String
    Dim LDivision() As String
    Dim LPuc() As String
    Dim LGroup() As String
    Dim LPgroup() As String
    Dim AdcCode As String
    Dim DepoCode As String
    Dim PucCode As String
    Dim ShoppyCode As String
    Dim MasterPucCode As String
    Dim PGroup As Integer
    Dim j As Integer
    Dim i As String
    Dim GroupId As Integer
    Dim PGroupId As Integer
#End Region
    ''' <summary>
    ''' Fills slots 1 to 4 of ctr with the two panels, the form and the search panel. BackImage
    ''' reads exactly these four slots, so this must run before it, as frmMaster_Load arranges.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Supplier Registration"
        ctr(1) = pnlControls 'panel
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = pnlSearchControls
    End Sub

    ''' <summary>
    ''' Opens the file through a temporary Image and copies it into a new Bitmap, so the file is
    ''' released when the Using block ends. The single copy is then assigned to all four controls in
    ''' ctr, so they share one bitmap object.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        Dim img As Drawing.Image
        Using src As Drawing.Image = Drawing.Image.FromFile(imgpath)
            img = New Drawing.Bitmap(src)
        End Using
        ctr(1).BackgroundImage = img
        ctr(2).BackgroundImage = img
        ctr(3).BackgroundImage = img
        ctr(4).BackgroundImage = img
    End Function
    ''' <summary>
    ''' Disposes the form's background bitmap on close. BackImage gave that same bitmap to the
    ''' panels, so this releases the image every one of them shows.
    ''' </summary>
    Private Sub frmMaster_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.BackgroundImage IsNot Nothing Then
            Me.BackgroundImage.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Order matters here: path runs before AppPath is used to build the image file name, and
    ''' CtrImg must fill ctr before BackImage reads it.
    ''' </summary>
    Private Sub frmMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets frmMaster_KeyDown see keys before the focused control does. That is how
        ' Ctrl+S, Esc and the refocus-on-any-key behaviour work from anywhere on the form.
        Me.KeyPreview = True
        Call path()
        Call CtrImg()
        Call BackImage(Me, AppPath & "FormBg.Jpg", ctr)

        ' These names must match the column aliases in the txtSearch_KeyDown queries (CodeNo,
        ' Name, Type, Address1 and so on), because FillList reads every result column by these
        ' names.
        Displayfld(0) = "CodeNo"
        Displayfld(1) = "Name"
        Displayfld(2) = "Type"
        Displayfld(3) = "Address1"
        Displayfld(4) = "Address2"
        Displayfld(5) = "CityName"
        Displayfld(6) = "StateName"
        Displayfld(7) = "ContactNo"
        Displayfld(8) = "Status"

        ' The code box cannot be typed into. Its value is set by txtName_KeyDown through
        ' GeneratePartyCode, and insert-mode saving refuses to continue while it is blank.
        txtCodeNo.ReadOnly = True
        txtCodeNo.Enabled = False
        ' The search panel starts hidden and is shown by Ctrl+F in the list.
        pnlSearchControls.Visible = False
    End Sub
    ''' <summary>
    ''' Behaviour depends on whether the entry panel is showing. While it is visible, Enter is
    ''' ignored here, Ctrl+S saves, and Esc (after OK) hides the panel and returns focus to the
    ''' list. While it is hidden, Esc (after OK) closes the form and any other key moves focus to
    ''' the list.
    ''' </summary>
    Private Sub frmMaster_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        'CLOSING MAIN FORM.
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then 'press enter key
                Exit Sub
            End If
            ' ModifierKeys is compared for equality with Keys.Control, so Ctrl+S saves but
            ' Ctrl+Shift+S does not.
            If e.KeyCode = Keys.S And Control.ModifierKeys = Keys.Control Then  'ctl+s =save record
                Call SaveRecord()
            End If

            If e.KeyCode = Keys.Escape Then 'press esc key
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    lvwBispl.Enabled = True
                    lvwBispl.Focus()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then 'press esc key
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            Else
                lvwBispl.Focus()
            End If
        End If
    End Sub
    Private Sub cmbState_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        If ModeModify = False Then
            Call LoadAllDivision()
        End If
        Call LoadAllDivision()
    End Sub

    Private Sub cmbState_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then ' press enter key
        End If
    End Sub
    Private Sub cmbDistrict_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
    End Sub

    Private Sub cmbCity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = 13 Then 'press enter key
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub cmbRequest_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Try
            If e.KeyCode = 13 Then 'press enter key
            Else
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' F12 closes the form. Ctrl+N opens the entry panel in insert mode and locks the list until
    ''' Esc. Ctrl+F hides the entry panel, shows the search panel and rebuilds the category choices
    ''' through LoadItems.
    ''' </summary>
    Private Sub lvwBispl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvwBispl.KeyDown
        If e.KeyCode = Keys.F12 Then
            Me.Close()
        End If
        If e.KeyCode = Keys.N And Control.ModifierKeys = Keys.Control Then
            ModeModify = False
            pnlControls.Visible = True
            lvwBispl.Enabled = False
        End If
        If e.KeyCode = Keys.F And Control.ModifierKeys = Keys.Control Then  'CTL+F=SEARCHING RECORD
            pnlControls.Visible = False
            pnlSearchControls.Visible = True
            lvwBispl.Enabled = False
            lblSearchHeader.Text = "Searching Mode"
            lblSearchHeader.BackColor = Color.AliceBlue
            Call LoadItems()
        End If
    End Sub
    Private Sub lvwBispl_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvwBispl.KeyPress
        ' Enter acts only when the list has rows and one is selected. It then passes the selected
        ' row's first column, the party code, to FillForm with PartyCode as the field name.
        If e.KeyChar = Chr(13) And lvwBispl.Items.Count > 0 Then
            If lvwBispl.SelectedItems.Count > 0 Then
                Call FillForm(cnn, lvwBispl.SelectedItems(0).Text, "PartyCode")
            End If
        End If
    End Sub
    Private Sub cmbGroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Down Then
        End If
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    Private Sub cmbGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = 13 Then
        End If

    End Sub
    Private Sub lstGroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Asc(e.KeyChar) = Keys.Enter Then
            Call ShowCaption()
        End If
        If Asc(e.KeyChar) = Keys.Back Then
        End If
    End Sub
    Private Sub cmbVerify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then ' press enter key
        End If
    End Sub
    ''' <summary>
    ''' Enter on the Active button ends data entry once Yes is chosen. In insert mode a name already
    ''' in M_LedgerMaster blocks the save, and IsDuplicate shows its own message. In modify mode the
    ''' record is saved directly. Choosing No sends focus back to the name box.
    ''' </summary>
    Private Sub RbActiveY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbActiveY.KeyDown
        If e.KeyCode = Keys.Enter Then 'press enter key
            If MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If ModeModify = False Then
                    If IsDuplicate(cnn, "M_LedgerMaster", "PartyName", txtName.Text) = False Then
                        Call SaveRecord()
                    End If
                Else
                    Call SaveRecord()
                End If
            Else
                txtName.Focus()
            End If
        End If
    End Sub

    Private Sub cmbCategory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            txtName.Focus()
        End If
    End Sub
    Private Sub cmbOnWebsite_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
        End If
    End Sub
    Private Sub cmbOnWebsite_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub cmbOnWebsite_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Returns True when any row of Tbname has fldName equal to fldValue, and shows the clash
    ''' message itself, so callers only branch on the result. Single quotes in the value are doubled
    ''' before it goes into the literal: O'Hara becomes 'O''Hara'. The value is not trimmed, so
    ''' surrounding spaces take part in the comparison.
    ''' </summary>
    Private Function IsDuplicate(ByRef cnn As SqlConnection, ByVal Tbname As String, _
                                ByVal fldName As String, _
                                ByVal fldValue As String) As Boolean
        Dim cmdSearch As New SqlCommand
        Dim rdr As SqlDataReader
        Dim dsDuplicate As New DataSet()
        Dim SearchStr As String

        SearchStr = "Select " & fldName & " from " & Tbname & " where " & fldName & "='" & Replace(fldValue, "'", "''") & "'"
        ' The next check reads dsDuplicate.Tables(Tbname), so RetrData has to leave its result in
        ' the dataset under exactly that table name.
        MyWs.RetrData(dsDuplicate, Tbname, SearchStr, DsnName, UserName, Passw)
        IsDuplicate = False
        If dsDuplicate.Tables(Tbname).Rows.Count > 0 Then
            MsgBox("Duplicate Party Name is not allowed..", MsgBoxStyle.Critical, "Stone Duplication Error.....")
            IsDuplicate = True
        End If
    End Function
    Private Sub LoadState(ByRef StateCd() As String)
    End Sub
    ''' <summary>
    ''' Reads active states into a local table named M_StateDivMaster. A failed query is reported in
    ''' a message box and leaves the table empty.
    ''' </summary>
    Private Sub LoadAllState(ByRef StateCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select StateCode,StateName from M_StateDivMaster where ActiveStatus='Y'"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
            DtType.TableName = "M_StateDivMaster"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends the names of the divisions linked to one state to cmb and stores their codes one
    ''' slot above the combo index, so item k's code is DivisionCd(k+1) and slot 0 stays empty. For
    ''' example, two rows give an array of length 3 with codes in slots 1 and 2. Items are appended
    ''' without clearing, so this alignment holds only when cmb starts empty.
    ''' </summary>
    Private Sub LoadDivision(ByRef cmb As ComboBox, ByVal DivStateCode As Integer, ByRef DivisionCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ' ReDim without Preserve drops any codes left over from an earlier call.
        ReDim DivisionCd(0)
        Qry = "Select a.* from M_DivisionMaster as a,M_StateDivMAster as b where a.DivisionCode=b.DivisionCode and b.StateCode=" & DivStateCode & ""
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            ' If Fill throws, the message is shown and the table stays empty, so the loop below
            ' adds nothing.
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Growing to slot 1 keeps that slot present even when no rows come back, giving a length-2
        ' array with both slots empty.
        ReDim Preserve DivisionCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                cmb.Items.Add(DtType.Rows(i)("DivisionName"))
                ReDim Preserve DivisionCd(i + 1)
                DivisionCd(i + 1) = DtType.Rows(i)("DivisionCode")
                Dim DivCode As String
                DivCode = Trim(DtType.Rows(i)("DivisionCode"))
                ' Text is set on every pass, so the combo ends up showing the last division
                ' returned.
                cmb.Text = Trim(DtType.Rows(i)("DivisionName"))
            Next i
        End If
    End Sub
    Private Sub LoadAllDivision()
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ' Same join as LoadDivision, but the state is taken from SoldStateCode and quoted as a
        ' string. The rows stay in the local table.
        Qry = "Select a.* from M_DivisionMaster as a,M_StateDivMAster as b where a.DivisionCode=b.DivisionCode and b.StateCode='" & SoldStateCode & "' "
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Appends "CityName-CityCode" entries for cities whose district lies in StateCode, keeping
    ''' codes from slot 1 as LoadDivision does. A row CityA with code 12 adds the item "CityA-12"
    ''' and sets CityCd(1) to "12". StateCode is passed ByRef but only read.
    ''' </summary>
    Private Sub LoadCity(ByRef Cmb As ComboBox, ByRef CityCd() As String, ByRef StateCode As Integer)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ReDim CityCd(0)
        Qry = "Select a.CityCode,a.CityName,b.DistrictName,c.StateName from M_CityStateMaster as a,M_DistrictMaster as b,M_StateDivMaster as c where a.DistrictCode=b.DistrictCode and b.StateCode=c.StateCode and b.StateCode=" & StateCode & ""
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ReDim Preserve CityCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                Cmb.Items.Add(DtType.Rows(i)("CityName") & "-" & DtType.Rows(i)("CityCode"))
                ReDim Preserve CityCd(i + 1)
                CityCd(i + 1) = DtType.Rows(i)("CityCode")
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Joins every city through its district to its state and sorts by city name. The result stays
    ''' in the local table.
    ''' </summary>
    Private Sub LoadAllCity(ByRef Cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select a.CityCode,a.CityName,b.DistrictName,c.StateName from M_CityStateMaster as a,M_DistrictMaster as b,M_StateDivMaster as c where a.DistrictCode=b.DistrictCode and b.StateCode=c.StateCode  Order By a.CityName "
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as LoadCity, but for the districts of one state: each item is
    ''' "DistrictName-DistrictCode" and DistrictCd(k+1) holds item k's code.
    ''' </summary>
    Private Sub LoadDistrict(ByRef cmb As ComboBox, ByVal DistrictStateCode As Integer, ByRef DistrictCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ReDim DistrictCd(0)
        Qry = "Select a.DistrictCode,a.DistrictName,c.StateName from M_DistrictMaster as a,M_StateDivMaster as c where a.StateCode=c.StateCode and a.StateCode=" & DistrictStateCode & ""
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ReDim Preserve DistrictCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                cmb.Items.Add(DtType.Rows(i)("DistrictName") & "-" & DtType.Rows(i)("DistrictCode"))
                ReDim Preserve DistrictCd(i + 1)
                DistrictCd(i + 1) = DtType.Rows(i)("DistrictCode")
                Dim DisCode As String
                DisCode = Trim(DtType.Rows(i)("DistrictCode"))
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Binds the combo to the table instead of adding items, showing DistrictName and returning
    ''' DistrictCode as SelectedValue. Once DataSource is set, WinForms refuses Items.Add, so a
    ''' combo filled this way cannot also be passed to the appending Load* helpers.
    ''' </summary>
    Private Sub LoadAllDistrict(ByRef cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select a.DistrictCode,a.DistrictName,c.StateName from M_DistrictMaster as a,M_StateDivMaster as c where a.StateCode=c.StateCode Order By a.DistrictName "
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmb.DataSource = DtType
        cmb.DisplayMember = "DistrictName"
        cmb.ValueMember = "DistrictCode"
    End Sub
    ''' <summary>
    ''' Lists ledger parties in group PGroup or group 4 that resolve through city, district and
    ''' state, ordered by code. Each item is the trimmed "name-code" pair, with codes stored from
    ''' slot 1. PGroup must be set before the call. The combo is left showing the last party's name.
    ''' </summary>
    Private Sub LoadDepot(ByRef Cmb As ComboBox, ByRef DepotCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ReDim DepotCd(0)
        Qry = "Select a.*,b.CityName,c.DistrictName,d.StateName from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode and (a.GroupId=" & PGroup & " or GroupId=4) Order By a.PartyCode"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ReDim Preserve DepotCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                Cmb.Items.Add(Trim(DtType.Rows(i)("PartyName")) & "-" & DtType.Rows(i)("PartyCode"))
                ReDim Preserve DepotCd(i + 1)
                DepotCd(i + 1) = Trim(DtType.Rows(i)("PartyCode"))
                Cmb.Text = Trim(DtType.Rows(i)("PartyName"))
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Bound version of LoadDepot with the groups fixed to 1 and 4. DisplayMember is PartyName and
    ''' ValueMember is PartyCode.
    ''' </summary>
    Private Sub LoadAllDepot(ByRef Cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select a.*,b.CityName,c.DistrictName,d.StateName from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode and (a.GroupId=1 or GroupId=4) Order By a.PartyCode"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cmb.DataSource = DtType
        Cmb.DisplayMember = "PartyName"
        Cmb.ValueMember = "PartyCode"
    End Sub
    ''' <summary>
    ''' Same as LoadAllDepot but restricted to group 1.
    ''' </summary>
    Private Sub LoadAllDepotForRetailStore(ByRef Cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select a.*,b.CityName,c.DistrictName,d.StateName from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d where b.DistrictCode=c.DistrictCode and c.StateCode=d.StateCode and a.CityCode=b.CityCode and (a.GroupId=1) Order By a.PartyCode"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Cmb.DataSource = DtType
        Cmb.DisplayMember = "PartyName"
        Cmb.ValueMember = "PartyCode"
    End Sub
    ''' <summary>
    ''' Reads group 1 parties straight from M_LedgerMaster without the city/district/state join.
    ''' Unlike LoadDepot, a party whose city does not resolve still appears here.
    ''' </summary>
    Private Sub LoadRequest(ByRef Cmb As ComboBox, ByRef RCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ReDim RCd(0)
        Qry = "Select * from M_LedgerMaster Where GroupId=1"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ReDim Preserve RCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                Cmb.Items.Add(Trim(DtType.Rows(i)("PartyName")) & "-" & DtType.Rows(i)("PartyCode"))
                ReDim Preserve RCd(i + 1)
                RCd(i + 1) = Trim(DtType.Rows(i)("PartyCode"))
            Next i
        End If
    End Sub
    Private Sub LoadAllRequest(ByRef Cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ' The query overwrites PartyName with the "code-name" text, so the combo displays both
        ' parts while ValueMember still returns the bare PartyCode.
        Qry = "Select PartyCode + '-' + PartyName as PartyName,PartyCode from M_LedgerMaster Where GroupId=1"
        DaType = New SqlDataAdapter(Qry, cnn)
        DtType.Reset()
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        Cmb.DataSource = DtType
        Cmb.DisplayMember = "PartyName"
        Cmb.ValueMember = "PartyCode"
    End Sub
    ''' <summary>
    ''' The fetched ledger rows stay in the local table. What this method changes on screen is
    ''' cmbCat, rebuilt from Displayfld(0) to Displayfld(7). Status in slot 8 is left out, so it is
    ''' not offered as a search category.
    ''' </summary>
    Private Sub LoadItems()
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select * from M_LedgerMaster"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Clearing first keeps repeated Ctrl+F presses from adding the categories again.
        cmbCat.Items.Clear()
        cmbCat.Items.Add(Displayfld(0))
        cmbCat.Items.Add(Displayfld(1))
        cmbCat.Items.Add(Displayfld(2))
        cmbCat.Items.Add(Displayfld(3))
        cmbCat.Items.Add(Displayfld(4))
        cmbCat.Items.Add(Displayfld(5))
        cmbCat.Items.Add(Displayfld(6))
        cmbCat.Items.Add(Displayfld(7))
    End Sub
    ''' <summary>
    ''' Same appending pattern as LoadDivision, restricted to the group with GroupId 5. GroupCd(k+1)
    ''' holds item k's id, and the combo is left showing the last group's name.
    ''' </summary>
    Private Sub LoadGroup(ByRef cmb As ComboBox, ByRef GroupCd() As String)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        ReDim GroupCd(0)
        Qry = "Select * from M_GroupMaster where GroupId=5"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ReDim Preserve GroupCd(1)
        If DtType.Rows.Count > 0 Then
            For i = 0 To DtType.Rows.Count - 1
                cmb.Items.Add(DtType.Rows(i)("GroupName"))
                ReDim Preserve GroupCd(i + 1)
                GroupCd(i + 1) = DtType.Rows(i)("GroupId")
                j = Trim(DtType.Rows(i)("GroupId"))
                cmb.Text = Trim(DtType.Rows(i)("GroupName"))
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Bound version of LoadGroup: shows GroupName and returns GroupId as SelectedValue.
    ''' </summary>
    Private Sub LoadAllGroup(ByRef cmb As ComboBox)
        Dim i As Integer
        Dim Qry As String
        Dim DaType As SqlDataAdapter
        Dim DtType As New DataTable
        Qry = "Select * from M_GroupMaster where GroupId=5"
        DaType = New SqlDataAdapter(Qry, cnn)
        Try
            DaType.Fill(DtType)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmb.DataSource = DtType
        cmb.DisplayMember = "GroupName"
        cmb.ValueMember = "GroupId"
    End Sub
    Private Sub LoadParentGroup(ByRef cmb As ComboBox, ByRef PGroupCd() As String)
    End Sub
    ''' <summary>
    ''' Sets the GroupId field from the first group 5 row. If no row comes back or the query fails,
    ''' GroupId keeps its previous value.
    ''' </summary>
    Private Sub SubGroup()
        Dim GDA As SqlDataAdapter
        Dim GDT As New DataTable
        Dim Qry As String
        Qry = "Select * from M_GroupMaster Where GroupId=" & 5 & ""
        GDA = New SqlDataAdapter(Qry, cnn)
        Try
            GDA.Fill(GDT)
            If GDT.Rows.Count > 0 Then
                GroupId = GDT.Rows(0)("GroupId")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' The nine Displayfld columns are created before Fill, so the table has all of them even when
    ''' the query lacks one. Fill then places each result column into the column with the same name.
    ''' With Mode False the ListView headers are rebuilt with fixed widths. With True the existing
    ''' headers stay.
    ''' </summary>
    Public Function FillList(ByRef Lvw As ListView, ByVal query As String, ByVal cnn As SqlConnection, _
                    ByRef Displayfld As Object, ByVal Mode As Boolean) As Object
        Dim cols As New ListViewItem
        Dim cmd As SqlCommand
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(query, cnn)

        Dim i As Integer
        Try

            dt.Columns.Add(Displayfld(0))
            dt.Columns.Add(Displayfld(1))
            dt.Columns.Add(Displayfld(2))
            dt.Columns.Add(Displayfld(3))
            dt.Columns.Add(Displayfld(4))
            dt.Columns.Add(Displayfld(5))
            dt.Columns.Add(Displayfld(6))
            dt.Columns.Add(Displayfld(7))
            dt.Columns.Add(Displayfld(8))
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Mode = False Then
            Lvw.Columns.Clear()
            Lvw.Columns.Add(Displayfld(0).ToString, 110, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(1).ToString, 140, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(2).ToString, 60, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(3).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(4).ToString, 80, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(5).ToString, 90, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(6).ToString, 120, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(7).ToString, 60, HorizontalAlignment.Left)
            Lvw.Columns.Add(Displayfld(8).ToString, 100, HorizontalAlignment.Left)
        Else

        End If
        ' This clears lvwBispl rather than the Lvw argument. The callers shown pass lvwBispl, so
        ' both are the same list.
        If lvwBispl.Items.Count > 0 Then
            lvwBispl.Items.Clear()
        End If


        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ' Columns 0 to 2 are added as they come. Columns 3 to 7 below turn a database NULL
                ' into an empty sub-item.
                cols = New ListViewItem(CStr(dt.Rows(i).Item(Displayfld(0))))
                cols.SubItems.Add(dt.Rows(i).Item(Displayfld(1)))
                cols.SubItems.Add(dt.Rows(i).Item(Displayfld(2)))

                If IsDBNull(dt.Rows(i).Item(Displayfld(3))) Then
                    cols.SubItems.Add("")
                Else
                    cols.SubItems.Add(dt.Rows(i).Item(Displayfld(3)))
                End If

                If IsDBNull(dt.Rows(i).Item(Displayfld(4))) Then
                    cols.SubItems.Add("")
                Else
                    cols.SubItems.Add(dt.Rows(i).Item(Displayfld(4)))
                End If


                If IsDBNull(dt.Rows(i).Item(Displayfld(5))) Then
                    cols.SubItems.Add("")
                Else
                    cols.SubItems.Add(dt.Rows(i).Item(Displayfld(5)))
                End If

                If IsDBNull(dt.Rows(i).Item(Displayfld(6))) Then
                    cols.SubItems.Add("")
                Else
                    cols.SubItems.Add(dt.Rows(i).Item(Displayfld(6)))
                End If
                If IsDBNull(dt.Rows(i).Item(Displayfld(7))) Then
                    cols.SubItems.Add("")
                Else
                    cols.SubItems.Add(dt.Rows(i).Item(Displayfld(7)))
                End If
                ' Status "N" adds "Deactive" and paints the row red. "Y" adds "Active" in black.
                ' Any other value adds no ninth sub-item. txtSearch_KeyDown relies on the red
                ' colour to keep inactive rows marked when it recolours.
                If dt.Rows(i).Item(Displayfld(8)) = "N" Then
                    cols.SubItems.Add("Deactive")
                    cols.ForeColor = Color.Red
                ElseIf dt.Rows(i).Item(Displayfld(8)) = "Y" Then
                    cols.SubItems.Add("Active")
                    cols.ForeColor = Color.Black
                End If
                Lvw.Items.Add(cols)
            Next
        End If
    End Function
    Private Sub FillForm(ByRef Cnn As SqlConnection, ByVal Value As String, ByVal fldName As String)
    End Sub
    ''' <summary>
    ''' Saves the entry panel in one of two ways depending on ModeModify, then clears the text boxes
    ''' and refocuses the name box. Modify mode writes straight through cnn. Insert mode goes
    ''' through MyWs, fetching and then saving a dataset.
    ''' </summary>
    Public Sub SaveRecord()
        Dim ChkStr As String
        Dim DrLedgerMaster As DataRow 'DataRow
        Dim cmdInsert As SqlCommand
        Dim cmdCheck As SqlCommand
        Dim cmdInsertTemp As SqlCommand
        Dim DaStone As SqlDataAdapter
        Dim dsDuplicate As New DataTable
        Dim cb As SqlCommandBuilder
        Dim str As String
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtTemp As New DataTable
        Dim Qry As String

        If ModeModify = True Then
            Try
                ' The copy into TempLedgerMaster runs before the update (see the two
                ' ExecuteNonQuery calls), so it holds the row as it was before editing. The copy
                ' is keyed by the selected list item's code, while the update is keyed by
                ' txtCodeNo.
                cmdInsert = New SqlCommand("Insert Into TempLedgerMaster Select * from M_LedgerMaster where PartyCode=@SelectedCode", cnn)
                cmdInsert.Parameters.AddWithValue("@SelectedCode", lvwBispl.SelectedItems(0).Text)

                ' Free-text fields go in as parameters. Numeric boxes go through Val, which skips
                ' spaces and stops at the first other non-digit, so "022 1234" is stored as 221234
                ' and an empty box as 0. ParentPartyCode, RequestTo and AccountVerify all receive
                ' SoldCode, and CityCode receives SoldStateCode.
                cmdCheck = New SqlCommand("Update M_LedgerMaster Set ParentPartyCode='" & SoldCode & "'," _
                                               & " PartyName=@PartyName," _
                                               & "Address1=@Address1," _
                                               & "Address2=@Address2," _
                                               & "CityCode='" & SoldStateCode & "'," _
                                               & "Tehsil=@Tehsil," _
                                               & "PinCode=" & Val(txtPinCode.Text) & "," _
                                               & "PhoneNo='" & Val(txtPhoneNo.Text) & "'," _
                                               & "MobileNo='" & Val(txtMobileNo.Text) & "'," _
                                               & "FaxNo='" & Val(txtFaxNo.Text) & "'," _
                                               & "TinNo='" & Val(txtTinNo.Text) & "'," _
                                               & "CstNo='" & Val(txtCstNo.Text) & "'," _
                                               & "BankAcNo=@BankAcNo," _
                                               & "BankName=@BankName," _
                                               & "RequestTo='" & SoldCode & "'," _
                                               & "AccountVerify='" & SoldCode & "'," _
                                               & "RecommandBy='" & "" & "'," _
                                               & "ContactPerson=@ContactPerson," _
                                               & "Activestatus='" & IIf(RbActiveY.Checked = True, "Y", "N") _
                                               & "',Remarks=@Remarks" _
                                               & ",OnWebSite='" & "Y" & "'" _
                                               & " where PartyCode=@PartyCode", cnn)
                cmdCheck.Parameters.AddWithValue("@PartyName", txtName.Text)
                cmdCheck.Parameters.AddWithValue("@Address1", txtAddress1.Text)
                cmdCheck.Parameters.AddWithValue("@Address2", txtAddress2.Text)
                cmdCheck.Parameters.AddWithValue("@Tehsil", txtTehsil.Text)
                cmdCheck.Parameters.AddWithValue("@BankAcNo", Trim(txtBankAccountNo.Text))
                cmdCheck.Parameters.AddWithValue("@BankName", txtBankName.Text)
                cmdCheck.Parameters.AddWithValue("@ContactPerson", txtContactPerson.Text)
                cmdCheck.Parameters.AddWithValue("@Remarks", txtRemarks.Text)
                cmdCheck.Parameters.AddWithValue("@PartyCode", txtCodeNo.Text)

                cmdInsert.ExecuteNonQuery()
                cmdCheck.ExecuteNonQuery()

                ' The message appears only after both commands succeed. If the update fails, the
                ' snapshot insert may already have run, and the error text is shown instead.
                MsgBox("Record Modified")
                lvwBispl.Focus()

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        Else
            'ModeModify = False it is in insert mode
            If ValidateData() = False Then
                ' Validation runs before the code check, so a missing name is reported ahead of a
                ' missing code.
                Exit Sub
            End If
            ' Codes are produced only by pressing Enter in the name box. Without that step the
            ' code box stays empty and nothing is saved.
            If Trim(txtCodeNo.Text) = "" Then
                MsgBox("Party Code not generated. Please Enter Party Name")
                txtName.Focus()
                Exit Sub
            End If
            'Step1 get the data from the server to fill the dataset with the data
            Qry = "Select * from M_LedgerMaster where ActiveStatus='Y' and PartyCode='" & Replace(Trim(txtCodeNo.Text), "'", "''") & "'"
            da = New SqlDataAdapter(Qry, cnn)
            ' The rest of the method works on ds.Tables("M_LedgerMaster"), so RetrData must leave
            ' the ledger columns there under that name for NewRow and the Item assignments to
            ' work.
            MyWs.RetrData(ds, "M_LedgerMaster", Qry, DsnName, UserName, Passw)

            If ds.Tables("M_LedgerMaster").Rows.Count > 0 Then
                DrLedgerMaster = ds.Tables("M_LedgerMaster").Rows(0)
            Else
                'means that there no data exist
                DrLedgerMaster = ds.Tables("M_LedgerMaster").NewRow
            End If
            With DrLedgerMaster
                ' Group 5 is fixed here, matching the group counted in GeneratePartyCode and
                ' listed by LoadGroup.
                .Item("GroupId") = 5
                .Item("PgroupId") = LId
                .Item("PartyCode") = Trim(txtCodeNo.Text)
                .Item("ParentPartyCode") = SoldCode

                .Item("PartyName") = Trim(txtName.Text)
                .Item("Address1") = Trim(txtAddress1.Text)
                .Item("Address2") = Trim(txtAddress2.Text)
                .Item("CityCode") = SoldStateCode
                .Item("Tehsil") = Trim(txtTehsil.Text)
                .Item("PinCode") = Val(txtPinCode.Text)
                .Item("PhoneNo") = Val(txtPhoneNo.Text)
                .Item("MobileNo") = Val(txtMobileNo.Text)
                .Item("FaxNo") = Val(txtFaxNo.Text)
                ' A blank TIN is stored as 0. Otherwise the raw text is stored, whereas the modify
                ' branch passes the same box through Val.
                If txtTinNo.Text = "" Then
                    .Item("TinNo") = 0
                Else
                    .Item("TinNo") = txtTinNo.Text
                End If
                .Item("CstNo") = txtCstNo.Text
                .Item("BankAcNo") = Trim(txtBankAccountNo.Text)
                .Item("BankName") = Trim(txtBankName.Text)
                .Item("RequestTo") = SoldCode
                .Item("AccountVerify") = SoldCode
                .Item("ContactPerson") = Trim(txtContactPerson.Text)
                .Item("ActiveStatus") = "Y"
                .Item("OnWebSite") = "Y"
                ' The time stamp is stored as text: day, abbreviated month name and four-digit
                ' year, formatted in the current culture.
                .Item("RecTimeStamp") = Format(Now, "dd-MMM-yyyy")
                .Item("Remarks") = Trim(txtRemarks.Text)
                .Item("E_MailAdd") = txtEMailAdd.Text
            End With
            DrLedgerMaster("PartyCode") = txtCodeNo.Text
            ' A row from NewRow stays Detached until it is added, while a fetched row already
            ' belongs to the table and adding it again would throw. The state check covers both
            ' cases.
            If DrLedgerMaster.RowState = DataRowState.Detached Then
                ds.Tables("M_LedgerMaster").Rows.Add(DrLedgerMaster)
            End If

            MyWs.SaveData(ds, "M_LedgerMaster", Qry, DsnName, UserName, Passw, ChkStr)
            Try
                ' The message repeats the code held in the row, which matches the code box that
                ' was just saved.
                txtCodeNo.Text = DrLedgerMaster("PartyCode")
                MsgBox("Record Saved and Code No. is" & txtCodeNo.Text & "")
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        ' This runs after either branch, including after a failed modify, so the boxes are emptied
        ' whether or not the save succeeded.
        Call Clear()
        txtName.Focus()
    End Sub
    Private Sub ShowCaption()
    End Sub
    ''' <summary>
    ''' Requires the name and the first address line after trimming. The first blank field gets a
    ''' message and focus, and False is returned, so only one problem is reported per attempt.
    ''' </summary>
    Private Function ValidateData() As Boolean
        If Trim(txtName.Text) = "" Then
            MsgBox("Please Enter Party Name")
            txtName.Focus()
            Return False
        End If
        If Trim(txtAddress1.Text) = "" Then
            MsgBox(" Pls Fill Address ")
            txtAddress1.Focus()
            Return False
        End If
        ValidateData = True
    End Function
    ''' <summary>
    ''' Only the form's direct children are visited. Controls inside panels follow their panel's
    ''' Enabled state rather than being set one by one.
    ''' </summary>
    Public Function EnabledControl(ByVal frm As Form) As Object
        Dim ctr As Control
        For Each ctr In frm.Controls
            ctr.Enabled = True
        Next
    End Function
    ''' <summary>
    ''' Same direct-children walk as EnabledControl. Disabling a panel makes everything inside it
    ''' unusable too.
    ''' </summary>
    Public Function DisabledControl(ByVal frm As Form) As Object
        Dim ctr As Control
        For Each ctr In frm.Controls
            ctr.Enabled = False
        Next

    End Function
    ''' <summary>
    ''' Saves after Yes in either mode. Unlike RbActiveY_KeyDown, it makes no IsDuplicate check in
    ''' insert mode.
    ''' </summary>
    Private Sub RbActiveN_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RbActiveN.KeyDown
        If e.KeyCode = Keys.Enter Then 'press enter key
            If MsgBox("Do you want to save?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call SaveRecord()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Empties the Text of the form's direct children only. Text boxes sitting inside panels are
    ''' not visited.
    ''' </summary>
    Private Sub Blank(ByVal frm As Form)
        Dim ctr As Control
        Dim panel As New Panel
        For Each ctr In frm.Controls
            panel.Text = ""
            ctr.Text = ""
        Next
    End Sub
    Private Sub cmbGroup_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Runs the query only to warn when it returns no rows. The mapping of "Name" to PartyName
    ''' affects only the local fldName. The list itself is filled afterwards by FillList, which runs
    ''' the same query again.
    ''' </summary>
    Private Sub Search(ByRef cnn As SqlConnection, ByRef Qry As String, ByVal fldName As String, ByVal Value As String)
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim Query As String
        Dim Whereclause As String

        If fldName = "Name" Then
            fldName = "PartyName"
        End If
        Query = Qry
        da = New SqlDataAdapter(Query, cnn)
        Try
            da.Fill(dt)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If dt.Rows.Count = 0 Then
            MsgBox("No Record Found")
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Enter maps the chosen category to a real column and runs a prefix LIKE search. For example,
    ''' category Name with text "Ra" adds PartyName like 'Ra%'. Quotes in the text are doubled.
    ''' Empty text gives like '%', which matches every row whose column is not NULL.
    ''' </summary>
    Private Sub txtSearch_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyCode = Keys.Enter Then 'press enter key
            Dim Fld As String
            Dim Qry As String
            If cmbCat.Text = "Name" Then
                Fld = "PartyName"
                Call Search(cnn, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cmbCat.Text, txtSearch.Text)
                Call FillList(lvwBispl, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cnn, Displayfld, False)
            ElseIf cmbCat.Text = "CodeNo" Then
                Fld = "PartyCode"
                Call Search(cnn, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cmbCat.Text, txtSearch.Text)
                Call FillList(lvwBispl, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cnn, Displayfld, False)

            ElseIf cmbCat.Text = "Type" Then
                Fld = "GroupName"
                Call Search(cnn, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cmbCat.Text, txtSearch.Text)
                Call FillList(lvwBispl, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cnn, Displayfld, False)

            ElseIf cmbCat.Text = "ContactNo" Then
                Fld = "MobileNo"
                Call Search(cnn, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cmbCat.Text, txtSearch.Text)
                Call FillList(lvwBispl, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & Fld & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cnn, Displayfld, False)

            Else
                ' Categories without a mapping above, such as Address1, Address2, CityName and
                ' StateName, are put into the query as the column name exactly as they appear in
                ' cmbCat.
                Call Search(cnn, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & cmbCat.Text & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cmbCat.Text, txtSearch.Text)
                Call FillList(lvwBispl, "Select a.PartyCode as CodeNo,a.PartyName as Name,a.Address1 as Address1,a.Address2 as Address2,a.ActiveStatus as Status,b.CityName as CityName,c.StateName as StateName,a.MobileNo as ContactNo,e.GroupName as Type from M_LedgerMaster as a,M_CityStateMaster as b,M_StateDivMaster as c,M_DistrictMaster as d ,M_GroupMaster as e where a.CityCode=b.CityCode and b.DistrictCode=d.DistrictCode and c.StateCode=d.StateCode and a.GroupId=e.GroupId and " & cmbCat.Text & " like '" & Replace(txtSearch.Text, "'", "''") & "%'", cnn, Displayfld, False)
            End If

            ' The search panel is hidden and the list re-enabled even when Search reported no
            ' record.
            pnlSearchControls.Visible = False
            lvwBispl.Enabled = True
            'make row alternate
            If lvwBispl.Items.Count > 0 Then
                ' Every row gets a grey background. Text stays red on inactive rows, which
                ' FillList marked, and is set to black on the rest.
                For i As Integer = 0 To lvwBispl.Items.Count - 1
                    lvwBispl.Items(i).BackColor = Color.LightGray
                    If lvwBispl.Items(i).ForeColor <> Color.Red Then
                        lvwBispl.Items(i).ForeColor = Color.Black
                    End If
                Next
            End If
        End If
    End Sub
    Private Sub cmbCat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCat.KeyDown
        If e.KeyCode = Keys.Enter Then 'press enter key
            ' An empty category keeps focus in the combo, and cmbCat_LostFocus enforces the same
            ' rule when focus moves away.
            If cmbCat.Text = "" Then
            Else
                txtSearch.Focus()
            End If
        End If
    End Sub
    Private Sub cmbCat_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCat.LostFocus
        ' While no item is chosen from the list (SelectedIndex below zero), focus is pulled back,
        ' so the user cannot reach the search box without a category.
        If cmbCat.SelectedIndex < 0 Then
            cmbCat.Focus()
            Exit Sub
        End If
        txtSearch.Focus()
    End Sub
    ''' <summary>
    ''' Acts only in insert mode. A name not yet in M_LedgerMaster gets a fresh code shown in the
    ''' read-only code box, while a duplicate keeps focus in the name box for correction.
    ''' </summary>
    Private Sub txtName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyDown
        If e.KeyCode = Keys.Enter Then 'press enter key
            If ModeModify = False Then
                If IsDuplicate(cnn, "M_LedgerMaster", "PartyName", txtName.Text) = False Then
                    GeneratePartyCode()
                    txtCodeNo.Text = PartyCode
                Else
                    txtName.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Starts from the number of group 5 parties under SoldCode and builds the candidate SoldCode
    ''' &amp; "S" &amp; Format(i, "10") &amp; i. Each pass increments i, looks the current candidate
    ''' up, and rebuilds it from the new i if it is taken, stopping when the lookup finds nothing.
    ''' For a count of 3, the first candidate uses 3; if that is taken it is rebuilt with 4, and so
    ''' on. The result is left in PartyCode and also returned.
    ''' </summary>
    Private Function GeneratePartyCode() As String
        Dim i, x As String
        Dim DsPartyCode As New DataSet
        Dim Qry As String
        Dim str As String

        Dim DaStone As SqlDataAdapter
        Dim DtStone As New DataTable
        str = "Select Count(*) from M_LedgerMaster as a where GroupId=" & 5 & " and ParentPartyCode='" & Replace(SoldCode, "'", "''") & "'  "
        i = MyWs.GetData(str, DsnName, UserName, Passw)
        PartyCode = SoldCode & "S" & Format(i, "10") & i
        Do
            ' i is a String here, so i + 1 converts it to a number and back: "3" becomes "4".
            i = i + 1
            Qry = "Select * from M_LedgerMaster where PartyCode='" & Replace(PartyCode, "'", "''") & "'"
            MyWs.RetrData(DsPartyCode, "M_LedgerMaster", Qry, DsnName, UserName, Passw)
            If DsPartyCode.Tables("M_LedgerMaster").Rows.Count > 0 Then PartyCode = SoldCode & "S" & Format(i, "10") & i
        Loop Until DsPartyCode.Tables("M_LedgerMaster").Rows.Count = 0
        GeneratePartyCode = PartyCode
    End Function
    ''' <summary>
    ''' Calls the same SaveRecord as Ctrl+S, with no confirmation prompt and no duplicate-name
    ''' check.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Call SaveRecord()
    End Sub
    ''' <summary>
    ''' Resets the text boxes only. The Active/Inactive buttons, the combos and ModeModify keep
    ''' their current values.
    ''' </summary>
    Private Sub Clear()
        txtName.Text = ""
        txtCodeNo.Text = ""
        txtAddress1.Text = ""
        txtAddress2.Text = ""
        txtTehsil.Text = ""
        txtPinCode.Text = ""
        txtPhoneNo.Text = ""
        txtEMailAdd.Text = ""
        txtContactPerson.Text = ""
        txtBankAccountNo.Text = ""
        txtBankName.Text = ""
        txtCstNo.Text = ""
        txtRemarks.Text = ""
        txtTinNo.Text = ""
        txtFaxNo.Text = ""
        txtMobileNo.Text = ""
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
    Private Sub pnlButton_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlButton.Paint

    End Sub
End Class
