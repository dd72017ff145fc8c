<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOfferMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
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
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents txtCprodId As NewTexBoxControl.BISPLTextBox
    Friend WithEvents cmbBv As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmbTax As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRemarks As NewTexBoxControl.BISPLTextBox
    Friend WithEvents lblOffer As System.Windows.Forms.Label
    Friend WithEvents txtBatchNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtCBatchNo As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents dtpOfferTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents dtpOfferFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbOfferType As System.Windows.Forms.ComboBox
    Friend WithEvents txtQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtCQty As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents RbActiveN As System.Windows.Forms.RadioButton
    Friend WithEvents RbActiveY As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbCardIssue As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtCBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtCDp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtCMrp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCProductName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtDp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMrp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtProductName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtProdId As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PnlBorder As System.Windows.Forms.Panel
    Friend WithEvents TmBlink As System.Windows.Forms.Timer
    Friend WithEvents TmBlink1 As System.Windows.Forms.Timer
    Friend WithEvents lvwSubBatchNo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmbProductType As System.Windows.Forms.ComboBox
    Friend WithEvents lvwPBatchNo As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlbutton As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdSave As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOfferMaster))
        Me.PnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.pnlbutton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.lvwPBatchNo = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.cmbProductType = New System.Windows.Forms.ComboBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.lvwSubBatchNo = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.txtCprodId = New NewTexBoxControl.BISPLTextBox
        Me.cmbBv = New System.Windows.Forms.ComboBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.cmbTax = New System.Windows.Forms.ComboBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtRemarks = New NewTexBoxControl.BISPLTextBox
        Me.lblOffer = New System.Windows.Forms.Label
        Me.txtBatchNo = New NewTexBoxControl.BISPLTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCBatchNo = New NewTexBoxControl.BISPLTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.dtpOfferTo = New System.Windows.Forms.DateTimePicker
        Me.Label16 = New System.Windows.Forms.Label
        Me.dtpOfferFrom = New System.Windows.Forms.DateTimePicker
        Me.Label15 = New System.Windows.Forms.Label
        Me.cmbOfferType = New System.Windows.Forms.ComboBox
        Me.txtQty = New NewTexBoxControl.BISPLTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtCQty = New NewTexBoxControl.BISPLTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.RbActiveN = New System.Windows.Forms.RadioButton
        Me.RbActiveY = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.cmbCardIssue = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCBv = New NewTexBoxControl.BISPLTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtCDp = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtCMrp = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCProductName = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtBv = New NewTexBoxControl.BISPLTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtDp = New NewTexBoxControl.BISPLTextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtMrp = New NewTexBoxControl.BISPLTextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtProductName = New NewTexBoxControl.BISPLTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtProdId = New NewTexBoxControl.BISPLTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.lblHeader = New System.Windows.Forms.Label
        Me.TmBlink = New System.Windows.Forms.Timer(Me.components)
        Me.TmBlink1 = New System.Windows.Forms.Timer(Me.components)
        Me.PnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlbutton.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlBorder
        '
        Me.PnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PnlBorder.Controls.Add(Me.pnlControls)
        Me.PnlBorder.Controls.Add(Me.lvwBispl)
        Me.PnlBorder.Controls.Add(Me.lblHeader)
        Me.PnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.PnlBorder.Name = "PnlBorder"
        Me.PnlBorder.Size = New System.Drawing.Size(728, 592)
        Me.PnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.pnlbutton)
        Me.pnlControls.Controls.Add(Me.lvwPBatchNo)
        Me.pnlControls.Controls.Add(Me.cmbProductType)
        Me.pnlControls.Controls.Add(Me.Label23)
        Me.pnlControls.Controls.Add(Me.lvwSubBatchNo)
        Me.pnlControls.Controls.Add(Me.txtCprodId)
        Me.pnlControls.Controls.Add(Me.cmbBv)
        Me.pnlControls.Controls.Add(Me.Label21)
        Me.pnlControls.Controls.Add(Me.cmbTax)
        Me.pnlControls.Controls.Add(Me.Label20)
        Me.pnlControls.Controls.Add(Me.Label19)
        Me.pnlControls.Controls.Add(Me.txtRemarks)
        Me.pnlControls.Controls.Add(Me.lblOffer)
        Me.pnlControls.Controls.Add(Me.txtBatchNo)
        Me.pnlControls.Controls.Add(Me.Label18)
        Me.pnlControls.Controls.Add(Me.txtCBatchNo)
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.dtpOfferTo)
        Me.pnlControls.Controls.Add(Me.Label16)
        Me.pnlControls.Controls.Add(Me.dtpOfferFrom)
        Me.pnlControls.Controls.Add(Me.Label15)
        Me.pnlControls.Controls.Add(Me.cmbOfferType)
        Me.pnlControls.Controls.Add(Me.txtQty)
        Me.pnlControls.Controls.Add(Me.Label13)
        Me.pnlControls.Controls.Add(Me.txtCQty)
        Me.pnlControls.Controls.Add(Me.Label12)
        Me.pnlControls.Controls.Add(Me.RbActiveN)
        Me.pnlControls.Controls.Add(Me.RbActiveY)
        Me.pnlControls.Controls.Add(Me.Label26)
        Me.pnlControls.Controls.Add(Me.cmbCardIssue)
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.txtCBv)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.txtCDp)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.txtCMrp)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.txtCProductName)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.txtBv)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.txtDp)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.txtMrp)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.txtProductName)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.txtProdId)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.Label22)
        Me.pnlControls.Location = New System.Drawing.Point(24, 72)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(656, 496)
        Me.pnlControls.TabIndex = 4
        '
        'pnlbutton
        '
        Me.pnlbutton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlbutton.Controls.Add(Me.cmdExit)
        Me.pnlbutton.Controls.Add(Me.cmdSave)
        Me.pnlbutton.Location = New System.Drawing.Point(24, 448)
        Me.pnlbutton.Name = "pnlbutton"
        Me.pnlbutton.Size = New System.Drawing.Size(304, 40)
        Me.pnlbutton.TabIndex = 231
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(112, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 24)
        Me.cmdExit.TabIndex = 13
        Me.cmdExit.Text = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.Location = New System.Drawing.Point(8, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(88, 24)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        '
        'lvwPBatchNo
        '
        Me.lvwPBatchNo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.lvwPBatchNo.FullRowSelect = True
        Me.lvwPBatchNo.GridLines = True
        Me.lvwPBatchNo.Location = New System.Drawing.Point(488, 144)
        Me.lvwPBatchNo.Name = "lvwPBatchNo"
        Me.lvwPBatchNo.Size = New System.Drawing.Size(160, 176)
        Me.lvwPBatchNo.TabIndex = 7
        Me.lvwPBatchNo.UseCompatibleStateImageBehavior = False
        Me.lvwPBatchNo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Available Batch"
        Me.ColumnHeader2.Width = 154
        '
        'cmbProductType
        '
        Me.cmbProductType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProductType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbProductType.Location = New System.Drawing.Point(176, 16)
        Me.cmbProductType.Name = "cmbProductType"
        Me.cmbProductType.Size = New System.Drawing.Size(160, 21)
        Me.cmbProductType.TabIndex = 0
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(32, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(136, 16)
        Me.Label23.TabIndex = 230
        Me.Label23.Text = "Select Product Type"
        '
        'lvwSubBatchNo
        '
        Me.lvwSubBatchNo.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwSubBatchNo.FullRowSelect = True
        Me.lvwSubBatchNo.GridLines = True
        Me.lvwSubBatchNo.Location = New System.Drawing.Point(176, 144)
        Me.lvwSubBatchNo.Name = "lvwSubBatchNo"
        Me.lvwSubBatchNo.Size = New System.Drawing.Size(160, 176)
        Me.lvwSubBatchNo.TabIndex = 3
        Me.lvwSubBatchNo.UseCompatibleStateImageBehavior = False
        Me.lvwSubBatchNo.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Available Batch"
        Me.ColumnHeader1.Width = 154
        '
        'txtCprodId
        '
        Me.txtCprodId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCprodId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtCprodId.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCprodId.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCprodId.EnterColor = System.Drawing.Color.Empty
        Me.txtCprodId.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCprodId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCprodId.LeaveColor = System.Drawing.Color.Empty
        Me.txtCprodId.Location = New System.Drawing.Point(176, 80)
        Me.txtCprodId.MyText = Nothing
        Me.txtCprodId.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCprodId.Name = "txtCprodId"
        Me.txtCprodId.SecurityCode = Nothing
        Me.txtCprodId.Size = New System.Drawing.Size(160, 22)
        Me.txtCprodId.TabIndex = 2
        '
        'cmbBv
        '
        Me.cmbBv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBv.Items.AddRange(New Object() {"Y", "N"})
        Me.cmbBv.Location = New System.Drawing.Point(176, 336)
        Me.cmbBv.Name = "cmbBv"
        Me.cmbBv.Size = New System.Drawing.Size(160, 21)
        Me.cmbBv.TabIndex = 10
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(32, 336)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(68, 13)
        Me.Label21.TabIndex = 228
        Me.Label21.Text = "B.V.Given"
        '
        'cmbTax
        '
        Me.cmbTax.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTax.Items.AddRange(New Object() {"Y", "N"})
        Me.cmbTax.Location = New System.Drawing.Point(488, 304)
        Me.cmbTax.Name = "cmbTax"
        Me.cmbTax.Size = New System.Drawing.Size(160, 21)
        Me.cmbTax.TabIndex = 9
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(368, 304)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(84, 13)
        Me.Label20.TabIndex = 226
        Me.Label20.Text = "Tax Applied"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(32, 368)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 13)
        Me.Label19.TabIndex = 224
        Me.Label19.Text = "Remarks"
        '
        'txtRemarks
        '
        Me.txtRemarks.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRemarks.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtRemarks.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtRemarks.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtRemarks.EnterColor = System.Drawing.Color.Empty
        Me.txtRemarks.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtRemarks.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtRemarks.LeaveColor = System.Drawing.Color.Empty
        Me.txtRemarks.Location = New System.Drawing.Point(176, 368)
        Me.txtRemarks.MyText = Nothing
        Me.txtRemarks.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtRemarks.Name = "txtRemarks"
        Me.txtRemarks.SecurityCode = Nothing
        Me.txtRemarks.Size = New System.Drawing.Size(464, 22)
        Me.txtRemarks.TabIndex = 11
        '
        'lblOffer
        '
        Me.lblOffer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffer.ForeColor = System.Drawing.Color.White
        Me.lblOffer.Location = New System.Drawing.Point(32, 408)
        Me.lblOffer.Name = "lblOffer"
        Me.lblOffer.Size = New System.Drawing.Size(504, 24)
        Me.lblOffer.TabIndex = 215
        '
        'txtBatchNo
        '
        Me.txtBatchNo.BackColor = System.Drawing.Color.Ivory
        Me.txtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBatchNo.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtBatchNo.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtBatchNo.EnterColor = System.Drawing.Color.Empty
        Me.txtBatchNo.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtBatchNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBatchNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtBatchNo.Location = New System.Drawing.Point(488, 144)
        Me.txtBatchNo.MyText = Nothing
        Me.txtBatchNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBatchNo.Name = "txtBatchNo"
        Me.txtBatchNo.ReadOnly = True
        Me.txtBatchNo.SecurityCode = Nothing
        Me.txtBatchNo.Size = New System.Drawing.Size(152, 22)
        Me.txtBatchNo.TabIndex = 214
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(368, 144)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(68, 13)
        Me.Label18.TabIndex = 213
        Me.Label18.Text = "Batch No."
        '
        'txtCBatchNo
        '
        Me.txtCBatchNo.BackColor = System.Drawing.Color.Ivory
        Me.txtCBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCBatchNo.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCBatchNo.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCBatchNo.EnterColor = System.Drawing.Color.Empty
        Me.txtCBatchNo.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCBatchNo.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCBatchNo.LeaveColor = System.Drawing.Color.Empty
        Me.txtCBatchNo.Location = New System.Drawing.Point(176, 144)
        Me.txtCBatchNo.MyText = Nothing
        Me.txtCBatchNo.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCBatchNo.Name = "txtCBatchNo"
        Me.txtCBatchNo.ReadOnly = True
        Me.txtCBatchNo.SecurityCode = Nothing
        Me.txtCBatchNo.Size = New System.Drawing.Size(160, 22)
        Me.txtCBatchNo.TabIndex = 212
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(32, 144)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 13)
        Me.Label17.TabIndex = 211
        Me.Label17.Text = "Batch No."
        '
        'dtpOfferTo
        '
        Me.dtpOfferTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpOfferTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOfferTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOfferTo.Location = New System.Drawing.Point(488, 48)
        Me.dtpOfferTo.Name = "dtpOfferTo"
        Me.dtpOfferTo.Size = New System.Drawing.Size(160, 21)
        Me.dtpOfferTo.TabIndex = 210
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(368, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(72, 16)
        Me.Label16.TabIndex = 209
        Me.Label16.Text = "Offer To"
        '
        'dtpOfferFrom
        '
        Me.dtpOfferFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpOfferFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpOfferFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpOfferFrom.Location = New System.Drawing.Point(176, 48)
        Me.dtpOfferFrom.Name = "dtpOfferFrom"
        Me.dtpOfferFrom.Size = New System.Drawing.Size(160, 21)
        Me.dtpOfferFrom.TabIndex = 208
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(40, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(88, 16)
        Me.Label15.TabIndex = 207
        Me.Label15.Text = "Offer From"
        '
        'cmbOfferType
        '
        Me.cmbOfferType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOfferType.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbOfferType.Location = New System.Drawing.Point(488, 16)
        Me.cmbOfferType.Name = "cmbOfferType"
        Me.cmbOfferType.Size = New System.Drawing.Size(160, 21)
        Me.cmbOfferType.TabIndex = 1
        '
        'txtQty
        '
        Me.txtQty.BackColor = System.Drawing.Color.Ivory
        Me.txtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtQty.DataStyle = CType(2, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtQty.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtQty.EnterColor = System.Drawing.Color.Empty
        Me.txtQty.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtQty.LeaveColor = System.Drawing.Color.Empty
        Me.txtQty.Location = New System.Drawing.Point(488, 272)
        Me.txtQty.MyText = Nothing
        Me.txtQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtQty.Name = "txtQty"
        Me.txtQty.SecurityCode = Nothing
        Me.txtQty.Size = New System.Drawing.Size(40, 22)
        Me.txtQty.TabIndex = 8
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(368, 272)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 203
        Me.Label13.Text = "Qty"
        '
        'txtCQty
        '
        Me.txtCQty.BackColor = System.Drawing.Color.Ivory
        Me.txtCQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCQty.DataStyle = CType(2, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCQty.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCQty.EnterColor = System.Drawing.Color.Empty
        Me.txtCQty.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCQty.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCQty.LeaveColor = System.Drawing.Color.Empty
        Me.txtCQty.Location = New System.Drawing.Point(176, 272)
        Me.txtCQty.MyText = Nothing
        Me.txtCQty.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCQty.Name = "txtCQty"
        Me.txtCQty.SecurityCode = Nothing
        Me.txtCQty.Size = New System.Drawing.Size(48, 22)
        Me.txtCQty.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(32, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 201
        Me.Label12.Text = "Qty"
        '
        'RbActiveN
        '
        Me.RbActiveN.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveN.Location = New System.Drawing.Point(616, 440)
        Me.RbActiveN.Name = "RbActiveN"
        Me.RbActiveN.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveN.TabIndex = 13
        Me.RbActiveN.Text = "&N"
        Me.RbActiveN.UseVisualStyleBackColor = False
        Me.RbActiveN.Visible = False
        '
        'RbActiveY
        '
        Me.RbActiveY.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveY.Checked = True
        Me.RbActiveY.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveY.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveY.Location = New System.Drawing.Point(568, 440)
        Me.RbActiveY.Name = "RbActiveY"
        Me.RbActiveY.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveY.TabIndex = 12
        Me.RbActiveY.TabStop = True
        Me.RbActiveY.Text = "&Y"
        Me.RbActiveY.UseVisualStyleBackColor = False
        Me.RbActiveY.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(432, 440)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 59
        Me.Label26.Text = "Status"
        Me.Label26.Visible = False
        '
        'cmbCardIssue
        '
        Me.cmbCardIssue.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCardIssue.Items.AddRange(New Object() {"Y", "N"})
        Me.cmbCardIssue.Location = New System.Drawing.Point(176, 304)
        Me.cmbCardIssue.Name = "cmbCardIssue"
        Me.cmbCardIssue.Size = New System.Drawing.Size(160, 21)
        Me.cmbCardIssue.TabIndex = 5
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(32, 304)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 13)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Card Issue"
        '
        'txtCBv
        '
        Me.txtCBv.BackColor = System.Drawing.Color.Ivory
        Me.txtCBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCBv.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCBv.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCBv.EnterColor = System.Drawing.Color.Empty
        Me.txtCBv.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtCBv.Location = New System.Drawing.Point(176, 240)
        Me.txtCBv.MyText = Nothing
        Me.txtCBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCBv.Name = "txtCBv"
        Me.txtCBv.ReadOnly = True
        Me.txtCBv.SecurityCode = Nothing
        Me.txtCBv.Size = New System.Drawing.Size(160, 22)
        Me.txtCBv.TabIndex = 119
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(32, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 18
        Me.Label7.Text = "B.V."
        '
        'txtCDp
        '
        Me.txtCDp.BackColor = System.Drawing.Color.Ivory
        Me.txtCDp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCDp.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCDp.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCDp.EnterColor = System.Drawing.Color.Empty
        Me.txtCDp.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCDp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCDp.LeaveColor = System.Drawing.Color.Empty
        Me.txtCDp.Location = New System.Drawing.Point(176, 208)
        Me.txtCDp.MyText = Nothing
        Me.txtCDp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCDp.Name = "txtCDp"
        Me.txtCDp.ReadOnly = True
        Me.txtCDp.SecurityCode = Nothing
        Me.txtCDp.Size = New System.Drawing.Size(160, 22)
        Me.txtCDp.TabIndex = 117
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(32, 208)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "D.P."
        '
        'txtCMrp
        '
        Me.txtCMrp.BackColor = System.Drawing.Color.Ivory
        Me.txtCMrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCMrp.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCMrp.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCMrp.EnterColor = System.Drawing.Color.Empty
        Me.txtCMrp.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCMrp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCMrp.LeaveColor = System.Drawing.Color.Empty
        Me.txtCMrp.Location = New System.Drawing.Point(176, 176)
        Me.txtCMrp.MyText = Nothing
        Me.txtCMrp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCMrp.Name = "txtCMrp"
        Me.txtCMrp.ReadOnly = True
        Me.txtCMrp.SecurityCode = Nothing
        Me.txtCMrp.Size = New System.Drawing.Size(160, 22)
        Me.txtCMrp.TabIndex = 222
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(32, 176)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "MRP"
        '
        'txtCProductName
        '
        Me.txtCProductName.BackColor = System.Drawing.Color.Ivory
        Me.txtCProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCProductName.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtCProductName.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtCProductName.EnterColor = System.Drawing.Color.Empty
        Me.txtCProductName.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtCProductName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtCProductName.LeaveColor = System.Drawing.Color.Empty
        Me.txtCProductName.Location = New System.Drawing.Point(176, 112)
        Me.txtCProductName.MyText = Nothing
        Me.txtCProductName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCProductName.Name = "txtCProductName"
        Me.txtCProductName.ReadOnly = True
        Me.txtCProductName.SecurityCode = Nothing
        Me.txtCProductName.Size = New System.Drawing.Size(160, 22)
        Me.txtCProductName.TabIndex = 113
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(32, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Product Name"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(166, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Enter Free Product Code"
        '
        'txtBv
        '
        Me.txtBv.BackColor = System.Drawing.Color.Ivory
        Me.txtBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBv.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtBv.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtBv.EnterColor = System.Drawing.Color.Empty
        Me.txtBv.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtBv.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtBv.Location = New System.Drawing.Point(488, 240)
        Me.txtBv.MyText = Nothing
        Me.txtBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBv.Name = "txtBv"
        Me.txtBv.ReadOnly = True
        Me.txtBv.SecurityCode = Nothing
        Me.txtBv.Size = New System.Drawing.Size(152, 22)
        Me.txtBv.TabIndex = 111
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(368, 240)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(31, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "B.V."
        '
        'txtDp
        '
        Me.txtDp.BackColor = System.Drawing.Color.Ivory
        Me.txtDp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDp.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtDp.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtDp.EnterColor = System.Drawing.Color.Empty
        Me.txtDp.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtDp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtDp.LeaveColor = System.Drawing.Color.Empty
        Me.txtDp.Location = New System.Drawing.Point(488, 208)
        Me.txtDp.MyText = Nothing
        Me.txtDp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtDp.Name = "txtDp"
        Me.txtDp.ReadOnly = True
        Me.txtDp.SecurityCode = Nothing
        Me.txtDp.Size = New System.Drawing.Size(152, 22)
        Me.txtDp.TabIndex = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(368, 208)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(32, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "D.P."
        '
        'txtMrp
        '
        Me.txtMrp.BackColor = System.Drawing.Color.Ivory
        Me.txtMrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMrp.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtMrp.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtMrp.EnterColor = System.Drawing.Color.Empty
        Me.txtMrp.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtMrp.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtMrp.LeaveColor = System.Drawing.Color.Empty
        Me.txtMrp.Location = New System.Drawing.Point(488, 176)
        Me.txtMrp.MyText = Nothing
        Me.txtMrp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtMrp.Name = "txtMrp"
        Me.txtMrp.ReadOnly = True
        Me.txtMrp.SecurityCode = Nothing
        Me.txtMrp.Size = New System.Drawing.Size(152, 22)
        Me.txtMrp.TabIndex = 200
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(368, 176)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "MRP"
        '
        'txtProductName
        '
        Me.txtProductName.BackColor = System.Drawing.Color.Ivory
        Me.txtProductName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProductName.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtProductName.DRequired = CType(1, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtProductName.EnterColor = System.Drawing.Color.Empty
        Me.txtProductName.ERequired = CType(1, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtProductName.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtProductName.LeaveColor = System.Drawing.Color.Empty
        Me.txtProductName.Location = New System.Drawing.Point(488, 112)
        Me.txtProductName.MyText = Nothing
        Me.txtProductName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProductName.Name = "txtProductName"
        Me.txtProductName.ReadOnly = True
        Me.txtProductName.SecurityCode = Nothing
        Me.txtProductName.Size = New System.Drawing.Size(152, 22)
        Me.txtProductName.TabIndex = 150
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(368, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Product Name"
        '
        'txtProdId
        '
        Me.txtProdId.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdId.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdId.DataStyle = CType(0, NewTexBoxControl.BISPLTextBox.DataStayles)
        Me.txtProdId.DRequired = CType(0, NewTexBoxControl.BISPLTextBox.DataRequired)
        Me.txtProdId.EnterColor = System.Drawing.Color.Empty
        Me.txtProdId.ERequired = CType(0, NewTexBoxControl.BISPLTextBox.EnterRequired)
        Me.txtProdId.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtProdId.LeaveColor = System.Drawing.Color.Empty
        Me.txtProdId.Location = New System.Drawing.Point(488, 80)
        Me.txtProdId.MyText = Nothing
        Me.txtProdId.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProdId.Name = "txtProdId"
        Me.txtProdId.SecurityCode = Nothing
        Me.txtProdId.Size = New System.Drawing.Size(160, 22)
        Me.txtProdId.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(352, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(132, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter Product Code"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(360, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(120, 16)
        Me.Label22.TabIndex = 205
        Me.Label22.Text = "Select Offer Type"
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 48)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(728, 544)
        Me.lvwBispl.TabIndex = 100
        Me.lvwBispl.UseCompatibleStateImageBehavior = False
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(720, 32)
        Me.lblHeader.TabIndex = 2
        '
        'frmOfferMaster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(728, 592)
        Me.Controls.Add(Me.PnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmOfferMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmOfferMaster"
        Me.PnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlbutton.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
