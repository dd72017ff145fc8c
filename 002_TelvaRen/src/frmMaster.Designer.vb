Partial Class frmMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents cmbCat As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlSearchControls As System.Windows.Forms.Panel
    Friend WithEvents lblPnlSearchSelectCat As System.Windows.Forms.Label
    Friend WithEvents lblpnlSearchEnterValue As System.Windows.Forms.Label
    Friend WithEvents lblSearchHeader As System.Windows.Forms.Label
    Friend WithEvents txtEMailAdd As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents RbActiveN As System.Windows.Forms.RadioButton
    Friend WithEvents RbActiveY As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtMobileNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtPhoneNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtContactPerson As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtBankName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtBankAccountNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTinNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCstNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtFaxNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPinCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtTehsil As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAddress2 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCodeNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmMaster))
        Me.cmbCat = New System.Windows.Forms.ComboBox
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtEMailAdd = New NewTexBoxControl.BISPLTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.RbActiveN = New System.Windows.Forms.RadioButton
        Me.RbActiveY = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtMobileNo = New NewTexBoxControl.BISPLTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtPhoneNo = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtContactPerson = New NewTexBoxControl.BISPLTextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtBankName = New NewTexBoxControl.BISPLTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtBankAccountNo = New NewTexBoxControl.BISPLTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtTinNo = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCstNo = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtFaxNo = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtPinCode = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtTehsil = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtAddress2 = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAddress1 = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCodeNo = New NewTexBoxControl.BISPLTextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtName = New NewTexBoxControl.BISPLTextBox
        Me.pnlSearchControls = New System.Windows.Forms.Panel
        Me.lblSearchHeader = New System.Windows.Forms.Label
        Me.lblPnlSearchSelectCat = New System.Windows.Forms.Label
        Me.lblpnlSearchEnterValue = New System.Windows.Forms.Label
        Me.txtSearch = New NewTexBoxControl.BISPLTextBox
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.pnlSearchControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbCat
        '
        Me.cmbCat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCat.Location = New System.Drawing.Point(24, 64)
        Me.cmbCat.Name = "cmbCat"
        Me.cmbCat.Size = New System.Drawing.Size(224, 21)
        Me.cmbCat.TabIndex = 0
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwBispl.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 40)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(832, 704)
        Me.lvwBispl.TabIndex = 1
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(824, 40)
        Me.lblHeader.TabIndex = 2
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.pnlSearchControls)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(824, 448)
        Me.pnlBorder.TabIndex = 3
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.txtEMailAdd)
        Me.pnlControls.Controls.Add(Me.Label24)
        Me.pnlControls.Controls.Add(Me.Label39)
        Me.pnlControls.Controls.Add(Me.Label38)
        Me.pnlControls.Controls.Add(Me.Label36)
        Me.pnlControls.Controls.Add(Me.Label35)
        Me.pnlControls.Controls.Add(Me.Label34)
        Me.pnlControls.Controls.Add(Me.txtRemarks)
        Me.pnlControls.Controls.Add(Me.Label25)
        Me.pnlControls.Controls.Add(Me.RbActiveN)
        Me.pnlControls.Controls.Add(Me.RbActiveY)
        Me.pnlControls.Controls.Add(Me.Label26)
        Me.pnlControls.Controls.Add(Me.Label21)
        Me.pnlControls.Controls.Add(Me.txtMobileNo)
        Me.pnlControls.Controls.Add(Me.Label20)
        Me.pnlControls.Controls.Add(Me.txtPhoneNo)
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.txtContactPerson)
        Me.pnlControls.Controls.Add(Me.Label16)
        Me.pnlControls.Controls.Add(Me.txtBankName)
        Me.pnlControls.Controls.Add(Me.Label15)
        Me.pnlControls.Controls.Add(Me.txtBankAccountNo)
        Me.pnlControls.Controls.Add(Me.Label14)
        Me.pnlControls.Controls.Add(Me.txtTinNo)
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtCstNo)
        Me.pnlControls.Controls.Add(Me.Label12)
        Me.pnlControls.Controls.Add(Me.txtFaxNo)
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.txtPinCode)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.txtTehsil)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.txtAddress2)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.txtAddress1)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.txtCodeNo)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtName)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(32, 72)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(728, 344)
        Me.pnlControls.TabIndex = 0
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmdSave)
        Me.pnlButton.Location = New System.Drawing.Point(8, 288)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(240, 40)
        Me.pnlButton.TabIndex = 79
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(112, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 24)
        Me.cmdExit.TabIndex = 1
        Me.cmdExit.Text = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(8, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 24)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.Text = "Save"
        '
        'txtEMailAdd
        '
        Me.txtEMailAdd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEMailAdd.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtEMailAdd.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtEMailAdd.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEMailAdd.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtEMailAdd.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtEMailAdd.LeaveColor = System.Drawing.Color.Empty
        Me.txtEMailAdd.Location = New System.Drawing.Point(440, 248)
        Me.txtEMailAdd.MyText = Nothing
        Me.txtEMailAdd.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtEMailAdd.Name = "txtEMailAdd"
        Me.txtEMailAdd.SecurityCode = Nothing
        Me.txtEMailAdd.Size = New System.Drawing.Size(232, 22)
        Me.txtEMailAdd.TabIndex = 77
        Me.txtEMailAdd.Text = ""
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(344, 248)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(48, 16)
        Me.Label24.TabIndex = 78
        Me.Label24.Text = "Email"
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Transparent
        Me.Label39.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(16, 472)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(288, 16)
        Me.Label39.TabIndex = 76
        Me.Label39.Text = "Ctl+s for Save Record,Press Esc for Cancel"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Red
        Me.Label38.Location = New System.Drawing.Point(424, 232)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(16, 8)
        Me.Label38.TabIndex = 73
        Me.Label38.Text = "*"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Red
        Me.Label36.Location = New System.Drawing.Point(416, 144)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(16, 8)
        Me.Label36.TabIndex = 71
        Me.Label36.Text = "*"
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Red
        Me.Label35.Location = New System.Drawing.Point(72, 40)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(16, 8)
        Me.Label35.TabIndex = 70
        Me.Label35.Text = "*"
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.Red
        Me.Label34.Location = New System.Drawing.Point(88, 16)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(16, 8)
        Me.Label34.TabIndex = 69
        Me.Label34.Text = "*"
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtRemarks.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtRemarks.EnterColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRemarks.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(104, 248)
        Me.txtRemarks.MyText = Nothing
        Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.SecurityCode = Nothing
        Me.txtRemarks.Size = New System.Drawing.Size(232, 22)
        Me.txtRemarks.TabIndex = 24
        Me.txtRemarks.Text = ""
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 248)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(64, 16)
        Me.Label25.TabIndex = 54
        Me.Label25.Text = "Remarks"
        '
        'RbActiveN
        '
        Me.RbActiveN.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveN.Location = New System.Drawing.Point(480, 288)
        Me.RbActiveN.Name = "RbActiveN"
        Me.RbActiveN.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveN.TabIndex = 26
        Me.RbActiveN.Text = "&N"
        '
        'RbActiveY
        '
        Me.RbActiveY.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveY.Checked = True
        Me.RbActiveY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveY.Location = New System.Drawing.Point(440, 288)
        Me.RbActiveY.Name = "RbActiveY"
        Me.RbActiveY.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveY.TabIndex = 25
        Me.RbActiveY.TabStop = True
        Me.RbActiveY.Text = "&Y"
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(344, 288)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 53
        Me.Label26.Text = "Status"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(344, 144)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(80, 16)
        Me.Label21.TabIndex = 41
        Me.Label21.Text = "Mobile No."
        '
        'txtMobileNo
        '
        Me.txtMobileNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMobileNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Character
        Me.txtMobileNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Non_Required
        Me.txtMobileNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtMobileNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtMobileNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtMobileNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtMobileNo.Location = New System.Drawing.Point(440, 144)
        Me.txtMobileNo.MyText = Nothing
        Me.txtMobileNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtMobileNo.Name = "txtMobileNo"
        Me.txtMobileNo.SecurityCode = Nothing
        Me.txtMobileNo.Size = New System.Drawing.Size(232, 22)
        Me.txtMobileNo.TabIndex = 16
        Me.txtMobileNo.Text = ""
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 112)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 16)
        Me.Label20.TabIndex = 39
        Me.Label20.Text = "Phone No."
        '
        'txtPhoneNo
        '
        Me.txtPhoneNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPhoneNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Character
        Me.txtPhoneNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtPhoneNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtPhoneNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtPhoneNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPhoneNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtPhoneNo.Location = New System.Drawing.Point(104, 112)
        Me.txtPhoneNo.MyText = Nothing
        Me.txtPhoneNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPhoneNo.Name = "txtPhoneNo"
        Me.txtPhoneNo.SecurityCode = Nothing
        Me.txtPhoneNo.Size = New System.Drawing.Size(224, 22)
        Me.txtPhoneNo.TabIndex = 13
        Me.txtPhoneNo.Text = ""
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 24)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Contact Person"
        '
        'txtContactPerson
        '
        Me.txtContactPerson.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtContactPerson.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharcterOnly
        Me.txtContactPerson.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtContactPerson.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtContactPerson.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtContactPerson.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtContactPerson.LeaveColor = System.Drawing.Color.Empty
        Me.txtContactPerson.Location = New System.Drawing.Point(104, 208)
        Me.txtContactPerson.MyText = Nothing
        Me.txtContactPerson.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtContactPerson.Name = "txtContactPerson"
        Me.txtContactPerson.SecurityCode = Nothing
        Me.txtContactPerson.Size = New System.Drawing.Size(224, 22)
        Me.txtContactPerson.TabIndex = 19
        Me.txtContactPerson.Text = ""
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(344, 208)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(80, 16)
        Me.Label16.TabIndex = 31
        Me.Label16.Text = "Bank Name"
        '
        'txtBankName
        '
        Me.txtBankName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBankName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharcterOnly
        Me.txtBankName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtBankName.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtBankName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtBankName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBankName.LeaveColor = System.Drawing.Color.Empty
        Me.txtBankName.Location = New System.Drawing.Point(440, 208)
        Me.txtBankName.MyText = Nothing
        Me.txtBankName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.SecurityCode = Nothing
        Me.txtBankName.Size = New System.Drawing.Size(232, 22)
        Me.txtBankName.TabIndex = 20
        Me.txtBankName.Text = ""
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(8, 176)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 24)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "BankA/c No."
        '
        'txtBankAccountNo
        '
        Me.txtBankAccountNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBankAccountNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Character
        Me.txtBankAccountNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtBankAccountNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtBankAccountNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtBankAccountNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBankAccountNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtBankAccountNo.Location = New System.Drawing.Point(104, 176)
        Me.txtBankAccountNo.MyText = Nothing
        Me.txtBankAccountNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBankAccountNo.Name = "txtBankAccountNo"
        Me.txtBankAccountNo.SecurityCode = Nothing
        Me.txtBankAccountNo.Size = New System.Drawing.Size(224, 22)
        Me.txtBankAccountNo.TabIndex = 17
        Me.txtBankAccountNo.Text = ""
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(344, 176)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(48, 16)
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "TinNo"
        '
        'txtTinNo
        '
        Me.txtTinNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTinNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtTinNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtTinNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtTinNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtTinNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTinNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtTinNo.Location = New System.Drawing.Point(440, 176)
        Me.txtTinNo.MyText = Nothing
        Me.txtTinNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTinNo.Name = "txtTinNo"
        Me.txtTinNo.SecurityCode = Nothing
        Me.txtTinNo.Size = New System.Drawing.Size(232, 22)
        Me.txtTinNo.TabIndex = 18
        Me.txtTinNo.Text = ""
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(8, 144)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 16)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "LSt/CSt No"
        '
        'txtCstNo
        '
        Me.txtCstNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCstNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtCstNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtCstNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtCstNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtCstNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCstNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtCstNo.Location = New System.Drawing.Point(104, 144)
        Me.txtCstNo.MyText = Nothing
        Me.txtCstNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCstNo.Name = "txtCstNo"
        Me.txtCstNo.SecurityCode = Nothing
        Me.txtCstNo.Size = New System.Drawing.Size(224, 22)
        Me.txtCstNo.TabIndex = 15
        Me.txtCstNo.Text = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(344, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "FaxNo."
        '
        'txtFaxNo
        '
        Me.txtFaxNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFaxNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Character
        Me.txtFaxNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtFaxNo.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtFaxNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtFaxNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtFaxNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtFaxNo.Location = New System.Drawing.Point(440, 112)
        Me.txtFaxNo.MyText = Nothing
        Me.txtFaxNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtFaxNo.Name = "txtFaxNo"
        Me.txtFaxNo.SecurityCode = Nothing
        Me.txtFaxNo.Size = New System.Drawing.Size(232, 22)
        Me.txtFaxNo.TabIndex = 14
        Me.txtFaxNo.Text = ""
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(344, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 16)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Pin Code"
        '
        'txtPinCode
        '
        Me.txtPinCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPinCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Character
        Me.txtPinCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtPinCode.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtPinCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtPinCode.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtPinCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtPinCode.Location = New System.Drawing.Point(440, 80)
        Me.txtPinCode.MyText = Nothing
        Me.txtPinCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtPinCode.Name = "txtPinCode"
        Me.txtPinCode.SecurityCode = Nothing
        Me.txtPinCode.Size = New System.Drawing.Size(232, 22)
        Me.txtPinCode.TabIndex = 12
        Me.txtPinCode.Text = ""
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(8, 80)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(72, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Tehsil"
        '
        'txtTehsil
        '
        Me.txtTehsil.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTehsil.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharcterOnly
        Me.txtTehsil.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtTehsil.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtTehsil.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtTehsil.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtTehsil.LeaveColor = System.Drawing.Color.Empty
        Me.txtTehsil.Location = New System.Drawing.Point(104, 80)
        Me.txtTehsil.MyText = Nothing
        Me.txtTehsil.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTehsil.Name = "txtTehsil"
        Me.txtTehsil.SecurityCode = Nothing
        Me.txtTehsil.Size = New System.Drawing.Size(224, 22)
        Me.txtTehsil.TabIndex = 11
        Me.txtTehsil.Text = ""
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 48)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Address1"
        '
        'txtAddress2
        '
        Me.txtAddress2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress2.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtAddress2.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.EmailField
        Me.txtAddress2.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress2.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtAddress2.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAddress2.LeaveColor = System.Drawing.Color.Empty
        Me.txtAddress2.Location = New System.Drawing.Point(440, 48)
        Me.txtAddress2.MyText = Nothing
        Me.txtAddress2.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.SecurityCode = Nothing
        Me.txtAddress2.Size = New System.Drawing.Size(232, 22)
        Me.txtAddress2.TabIndex = 10
        Me.txtAddress2.Text = ""
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(344, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 16)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Address2"
        '
        'txtAddress1
        '
        Me.txtAddress1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress1.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtAddress1.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Non_Required
        Me.txtAddress1.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtAddress1.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtAddress1.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtAddress1.LeaveColor = System.Drawing.Color.Empty
        Me.txtAddress1.Location = New System.Drawing.Point(104, 48)
        Me.txtAddress1.MyText = Nothing
        Me.txtAddress1.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.SecurityCode = Nothing
        Me.txtAddress1.Size = New System.Drawing.Size(224, 22)
        Me.txtAddress1.TabIndex = 9
        Me.txtAddress1.Text = ""
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(344, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(64, 16)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Code No."
        '
        'txtCodeNo
        '
        Me.txtCodeNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCodeNo.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NonRequired
        Me.txtCodeNo.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Non_Required
        Me.txtCodeNo.EnterColor = System.Drawing.Color.Empty
        Me.txtCodeNo.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtCodeNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCodeNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtCodeNo.Location = New System.Drawing.Point(440, 16)
        Me.txtCodeNo.MyText = Nothing
        Me.txtCodeNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCodeNo.Name = "txtCodeNo"
        Me.txtCodeNo.SecurityCode = Nothing
        Me.txtCodeNo.Size = New System.Drawing.Size(232, 22)
        Me.txtCodeNo.TabIndex = 58
        Me.txtCodeNo.Text = ""
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "Party Name"
        '
        'txtName
        '
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.CharandNumWithSpace
        Me.txtName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Non_Required
        Me.txtName.EnterColor = System.Drawing.Color.LemonChiffon
        Me.txtName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtName.LeaveColor = System.Drawing.Color.Empty
        Me.txtName.Location = New System.Drawing.Point(104, 16)
        Me.txtName.MyText = Nothing
        Me.txtName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtName.Name = "txtName"
        Me.txtName.SecurityCode = Nothing
        Me.txtName.Size = New System.Drawing.Size(224, 22)
        Me.txtName.TabIndex = 8
        Me.txtName.Text = ""
        '
        'pnlSearchControls
        '
        Me.pnlSearchControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearchControls.Controls.Add(Me.lblSearchHeader)
        Me.pnlSearchControls.Controls.Add(Me.lblPnlSearchSelectCat)
        Me.pnlSearchControls.Controls.Add(Me.lblpnlSearchEnterValue)
        Me.pnlSearchControls.Controls.Add(Me.txtSearch)
        Me.pnlSearchControls.Controls.Add(Me.cmbCat)
        Me.pnlSearchControls.Location = New System.Drawing.Point(88, 72)
        Me.pnlSearchControls.Name = "pnlSearchControls"
        Me.pnlSearchControls.Size = New System.Drawing.Size(600, 120)
        Me.pnlSearchControls.TabIndex = 2
        '
        'lblSearchHeader
        '
        Me.lblSearchHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblSearchHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearchHeader.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblSearchHeader.Name = "lblSearchHeader"
        Me.lblSearchHeader.Size = New System.Drawing.Size(600, 24)
        Me.lblSearchHeader.TabIndex = 6
        '
        'lblPnlSearchSelectCat
        '
        Me.lblPnlSearchSelectCat.BackColor = System.Drawing.Color.Transparent
        Me.lblPnlSearchSelectCat.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPnlSearchSelectCat.Location = New System.Drawing.Point(16, 32)
        Me.lblPnlSearchSelectCat.Name = "lblPnlSearchSelectCat"
        Me.lblPnlSearchSelectCat.Size = New System.Drawing.Size(112, 16)
        Me.lblPnlSearchSelectCat.TabIndex = 5
        Me.lblPnlSearchSelectCat.Text = "Select from List"
        '
        'lblpnlSearchEnterValue
        '
        Me.lblpnlSearchEnterValue.BackColor = System.Drawing.Color.Transparent
        Me.lblpnlSearchEnterValue.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblpnlSearchEnterValue.Location = New System.Drawing.Point(304, 32)
        Me.lblpnlSearchEnterValue.Name = "lblpnlSearchEnterValue"
        Me.lblpnlSearchEnterValue.Size = New System.Drawing.Size(176, 16)
        Me.lblpnlSearchEnterValue.TabIndex = 4
        Me.lblpnlSearchEnterValue.Text = "Enter Value For Searching"
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.NonRequired
        Me.txtSearch.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Non_Required
        Me.txtSearch.EnterColor = System.Drawing.Color.Empty
        Me.txtSearch.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.Non_Required
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSearch.LeaveColor = System.Drawing.Color.Empty
        Me.txtSearch.Location = New System.Drawing.Point(304, 64)
        Me.txtSearch.MyText = Nothing
        Me.txtSearch.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.SecurityCode = Nothing
        Me.txtSearch.Size = New System.Drawing.Size(248, 22)
        Me.txtSearch.TabIndex = 1
        Me.txtSearch.Text = ""
        '
        'frmMaster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(824, 448)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmMaster"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlButton.ResumeLayout(False)
        Me.pnlSearchControls.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
