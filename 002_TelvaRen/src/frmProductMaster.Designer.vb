Partial Class frmProductMaster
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

    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents lvwBispl As System.Windows.Forms.ListView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RbActiveN As System.Windows.Forms.RadioButton
    Friend WithEvents RbActiveY As System.Windows.Forms.RadioButton
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cmbCategory As System.Windows.Forms.ComboBox
    Friend WithEvents txtProdCode As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtDescription As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtMrp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtDp As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtBv As NewTexBoxControl.BISPLTextBox
    Friend WithEvents txtProdName As NewTexBoxControl.BISPLTextBox
    Friend WithEvents OFPictureDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmbSearchItem As System.Windows.Forms.ComboBox
    Friend WithEvents txtSearch As NewTexBoxControl.BISPLTextBox
    Friend WithEvents lblSearchHeader As System.Windows.Forms.Label
    Friend WithEvents lblPnlSelectedItem As System.Windows.Forms.Label
    Friend WithEvents lblPnlSearch As System.Windows.Forms.Label
    Friend WithEvents pnlSearchControls As System.Windows.Forms.Panel
    Friend WithEvents lvwImageLocation As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents cmdReorder As BISPLNewButton.BISPLNewButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbOffer As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents pnlButton As System.Windows.Forms.Panel
    Friend WithEvents cmbPurchase As System.Windows.Forms.ComboBox
    Friend WithEvents txtCosting As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTax As NewTexBoxControl.BISPLTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtWeight As NewTexBoxControl.BISPLTextBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProductMaster))
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.txtWeight = New NewTexBoxControl.BISPLTextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtTax = New NewTexBoxControl.BISPLTextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.pnlButton = New System.Windows.Forms.Panel
        Me.cmdExit = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.txtCosting = New NewTexBoxControl.BISPLTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbPurchase = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cmbOffer = New System.Windows.Forms.ComboBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.RbActiveN = New System.Windows.Forms.RadioButton
        Me.RbActiveY = New System.Windows.Forms.RadioButton
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtBv = New NewTexBoxControl.BISPLTextBox
        Me.txtDp = New NewTexBoxControl.BISPLTextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtMrp = New NewTexBoxControl.BISPLTextBox
        Me.txtDescription = New NewTexBoxControl.BISPLTextBox
        Me.txtProdName = New NewTexBoxControl.BISPLTextBox
        Me.txtProdCode = New NewTexBoxControl.BISPLTextBox
        Me.cmbCategory = New System.Windows.Forms.ComboBox
        Me.pnlSearchControls = New System.Windows.Forms.Panel
        Me.lvwImageLocation = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.lblSearchHeader = New System.Windows.Forms.Label
        Me.txtSearch = New NewTexBoxControl.BISPLTextBox
        Me.lblPnlSearch = New System.Windows.Forms.Label
        Me.lblPnlSelectedItem = New System.Windows.Forms.Label
        Me.cmbSearchItem = New System.Windows.Forms.ComboBox
        Me.lblHeader = New System.Windows.Forms.Label
        Me.lvwBispl = New System.Windows.Forms.ListView
        Me.OFPictureDlg = New System.Windows.Forms.OpenFileDialog
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.pnlButton.SuspendLayout()
        Me.pnlSearchControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.pnlSearchControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Controls.Add(Me.lvwBispl)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(784, 408)
        Me.pnlBorder.TabIndex = 0
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.txtWeight)
        Me.pnlControls.Controls.Add(Me.Label11)
        Me.pnlControls.Controls.Add(Me.txtTax)
        Me.pnlControls.Controls.Add(Me.Label9)
        Me.pnlControls.Controls.Add(Me.pnlButton)
        Me.pnlControls.Controls.Add(Me.txtCosting)
        Me.pnlControls.Controls.Add(Me.Label10)
        Me.pnlControls.Controls.Add(Me.cmbPurchase)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.cmbOffer)
        Me.pnlControls.Controls.Add(Me.Label17)
        Me.pnlControls.Controls.Add(Me.RbActiveN)
        Me.pnlControls.Controls.Add(Me.RbActiveY)
        Me.pnlControls.Controls.Add(Me.Label26)
        Me.pnlControls.Controls.Add(Me.txtBv)
        Me.pnlControls.Controls.Add(Me.txtDp)
        Me.pnlControls.Controls.Add(Me.Label8)
        Me.pnlControls.Controls.Add(Me.Label7)
        Me.pnlControls.Controls.Add(Me.Label6)
        Me.pnlControls.Controls.Add(Me.Label5)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Controls.Add(Me.txtMrp)
        Me.pnlControls.Controls.Add(Me.txtDescription)
        Me.pnlControls.Controls.Add(Me.txtProdName)
        Me.pnlControls.Controls.Add(Me.txtProdCode)
        Me.pnlControls.Controls.Add(Me.cmbCategory)
        Me.pnlControls.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlControls.Location = New System.Drawing.Point(64, 88)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(656, 272)
        Me.pnlControls.TabIndex = 2
        '
        'txtWeight
        '
        Me.txtWeight.BackColor = System.Drawing.Color.Lavender
        Me.txtWeight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWeight.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtWeight.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtWeight.EnterColor = System.Drawing.Color.Empty
        Me.txtWeight.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtWeight.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeight.LeaveColor = System.Drawing.Color.Empty
        Me.txtWeight.Location = New System.Drawing.Point(128, 176)
        Me.txtWeight.MyText = Nothing
        Me.txtWeight.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtWeight.Name = "txtWeight"
        Me.txtWeight.SecurityCode = Nothing
        Me.txtWeight.Size = New System.Drawing.Size(192, 21)
        Me.txtWeight.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(8, 176)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "Weight"
        '
        'txtTax
        '
        Me.txtTax.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTax.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtTax.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtTax.EnterColor = System.Drawing.Color.Empty
        Me.txtTax.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtTax.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTax.LeaveColor = System.Drawing.Color.Empty
        Me.txtTax.Location = New System.Drawing.Point(128, 112)
        Me.txtTax.MyText = Nothing
        Me.txtTax.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtTax.Name = "txtTax"
        Me.txtTax.SecurityCode = Nothing
        Me.txtTax.Size = New System.Drawing.Size(192, 21)
        Me.txtTax.TabIndex = 5
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 104
        Me.Label9.Text = "Vat Tax"
        '
        'pnlButton
        '
        Me.pnlButton.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlButton.Controls.Add(Me.cmdExit)
        Me.pnlButton.Controls.Add(Me.cmdSave)
        Me.pnlButton.Location = New System.Drawing.Point(8, 216)
        Me.pnlButton.Name = "pnlButton"
        Me.pnlButton.Size = New System.Drawing.Size(256, 40)
        Me.pnlButton.TabIndex = 74
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Location = New System.Drawing.Point(120, 8)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(96, 24)
        Me.cmdExit.TabIndex = 10
        Me.cmdExit.Text = "Exit"
        '
        'cmdSave
        '
        Me.cmdSave.BackgroundImage = CType(resources.GetObject("cmdSave.BackgroundImage"), System.Drawing.Image)
        Me.cmdSave.Location = New System.Drawing.Point(8, 8)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(96, 24)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "Save"
        '
        'txtCosting
        '
        Me.txtCosting.BackColor = System.Drawing.Color.Lavender
        Me.txtCosting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCosting.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtCosting.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtCosting.EnterColor = System.Drawing.Color.Empty
        Me.txtCosting.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtCosting.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCosting.LeaveColor = System.Drawing.Color.Empty
        Me.txtCosting.Location = New System.Drawing.Point(440, 112)
        Me.txtCosting.MyText = Nothing
        Me.txtCosting.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtCosting.Name = "txtCosting"
        Me.txtCosting.SecurityCode = Nothing
        Me.txtCosting.Size = New System.Drawing.Size(184, 21)
        Me.txtCosting.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(336, 112)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 72
        Me.Label10.Text = "Net Costing "
        '
        'cmbPurchase
        '
        Me.cmbPurchase.BackColor = System.Drawing.Color.Lavender
        Me.cmbPurchase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPurchase.Location = New System.Drawing.Point(128, 16)
        Me.cmbPurchase.Name = "cmbPurchase"
        Me.cmbPurchase.Size = New System.Drawing.Size(192, 21)
        Me.cmbPurchase.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Purchase from"
        '
        'cmbOffer
        '
        Me.cmbOffer.BackColor = System.Drawing.Color.Ivory
        Me.cmbOffer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOffer.Items.AddRange(New Object() {"Y", "N"})
        Me.cmbOffer.Location = New System.Drawing.Point(440, 176)
        Me.cmbOffer.Name = "cmbOffer"
        Me.cmbOffer.Size = New System.Drawing.Size(184, 21)
        Me.cmbOffer.TabIndex = 8
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(336, 176)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(94, 13)
        Me.Label17.TabIndex = 69
        Me.Label17.Text = "Offer Product"
        '
        'RbActiveN
        '
        Me.RbActiveN.BackColor = System.Drawing.Color.Transparent
        Me.RbActiveN.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RbActiveN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RbActiveN.Location = New System.Drawing.Point(160, 376)
        Me.RbActiveN.Name = "RbActiveN"
        Me.RbActiveN.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveN.TabIndex = 23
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
        Me.RbActiveY.Location = New System.Drawing.Point(120, 376)
        Me.RbActiveY.Name = "RbActiveY"
        Me.RbActiveY.Size = New System.Drawing.Size(32, 16)
        Me.RbActiveY.TabIndex = 22
        Me.RbActiveY.TabStop = True
        Me.RbActiveY.Text = "&Y"
        Me.RbActiveY.UseVisualStyleBackColor = False
        Me.RbActiveY.Visible = False
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(16, 376)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(48, 16)
        Me.Label26.TabIndex = 56
        Me.Label26.Text = "Status"
        Me.Label26.Visible = False
        '
        'txtBv
        '
        Me.txtBv.BackColor = System.Drawing.Color.GhostWhite
        Me.txtBv.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBv.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtBv.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtBv.EnterColor = System.Drawing.Color.Empty
        Me.txtBv.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtBv.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBv.LeaveColor = System.Drawing.Color.Empty
        Me.txtBv.Location = New System.Drawing.Point(440, 144)
        Me.txtBv.MyText = Nothing
        Me.txtBv.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtBv.Name = "txtBv"
        Me.txtBv.SecurityCode = Nothing
        Me.txtBv.Size = New System.Drawing.Size(184, 21)
        Me.txtBv.TabIndex = 102
        '
        'txtDp
        '
        Me.txtDp.BackColor = System.Drawing.Color.GhostWhite
        Me.txtDp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDp.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtDp.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtDp.EnterColor = System.Drawing.Color.Empty
        Me.txtDp.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtDp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDp.LeaveColor = System.Drawing.Color.Empty
        Me.txtDp.Location = New System.Drawing.Point(128, 144)
        Me.txtDp.MyText = Nothing
        Me.txtDp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtDp.Name = "txtDp"
        Me.txtDp.SecurityCode = Nothing
        Me.txtDp.Size = New System.Drawing.Size(192, 21)
        Me.txtDp.TabIndex = 101
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(336, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "B.V."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(8, 144)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(81, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Retail Price"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(336, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 13)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "MRP"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(336, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Product Name"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Product Code"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(336, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Category"
        '
        'txtMrp
        '
        Me.txtMrp.BackColor = System.Drawing.Color.Lavender
        Me.txtMrp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMrp.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.DoubleData
        Me.txtMrp.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtMrp.EnterColor = System.Drawing.Color.Empty
        Me.txtMrp.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtMrp.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMrp.LeaveColor = System.Drawing.Color.Empty
        Me.txtMrp.Location = New System.Drawing.Point(440, 80)
        Me.txtMrp.MyText = Nothing
        Me.txtMrp.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtMrp.Name = "txtMrp"
        Me.txtMrp.SecurityCode = Nothing
        Me.txtMrp.Size = New System.Drawing.Size(184, 21)
        Me.txtMrp.TabIndex = 4
        '
        'txtDescription
        '
        Me.txtDescription.BackColor = System.Drawing.Color.Lavender
        Me.txtDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDescription.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Generic
        Me.txtDescription.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.txtDescription.EnterColor = System.Drawing.Color.Empty
        Me.txtDescription.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtDescription.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.LeaveColor = System.Drawing.Color.Empty
        Me.txtDescription.Location = New System.Drawing.Point(128, 80)
        Me.txtDescription.MyText = Nothing
        Me.txtDescription.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.SecurityCode = Nothing
        Me.txtDescription.Size = New System.Drawing.Size(192, 21)
        Me.txtDescription.TabIndex = 3
        '
        'txtProdName
        '
        Me.txtProdName.BackColor = System.Drawing.Color.Lavender
        Me.txtProdName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txtProdName.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Generic
        Me.txtProdName.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtProdName.EnterColor = System.Drawing.Color.Empty
        Me.txtProdName.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtProdName.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdName.LeaveColor = System.Drawing.Color.Empty
        Me.txtProdName.Location = New System.Drawing.Point(440, 48)
        Me.txtProdName.MyText = Nothing
        Me.txtProdName.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProdName.Name = "txtProdName"
        Me.txtProdName.SecurityCode = Nothing
        Me.txtProdName.Size = New System.Drawing.Size(184, 21)
        Me.txtProdName.TabIndex = 2
        '
        'txtProdCode
        '
        Me.txtProdCode.BackColor = System.Drawing.Color.GhostWhite
        Me.txtProdCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdCode.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Digits
        Me.txtProdCode.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.Required
        Me.txtProdCode.EnterColor = System.Drawing.Color.Empty
        Me.txtProdCode.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtProdCode.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdCode.LeaveColor = System.Drawing.Color.Empty
        Me.txtProdCode.Location = New System.Drawing.Point(128, 48)
        Me.txtProdCode.MyText = Nothing
        Me.txtProdCode.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtProdCode.Name = "txtProdCode"
        Me.txtProdCode.SecurityCode = Nothing
        Me.txtProdCode.Size = New System.Drawing.Size(192, 21)
        Me.txtProdCode.TabIndex = 100
        '
        'cmbCategory
        '
        Me.cmbCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCategory.Location = New System.Drawing.Point(440, 16)
        Me.cmbCategory.Name = "cmbCategory"
        Me.cmbCategory.Size = New System.Drawing.Size(184, 21)
        Me.cmbCategory.TabIndex = 1
        '
        'pnlSearchControls
        '
        Me.pnlSearchControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSearchControls.Controls.Add(Me.lvwImageLocation)
        Me.pnlSearchControls.Controls.Add(Me.lblSearchHeader)
        Me.pnlSearchControls.Controls.Add(Me.txtSearch)
        Me.pnlSearchControls.Controls.Add(Me.lblPnlSearch)
        Me.pnlSearchControls.Controls.Add(Me.lblPnlSelectedItem)
        Me.pnlSearchControls.Controls.Add(Me.cmbSearchItem)
        Me.pnlSearchControls.Location = New System.Drawing.Point(88, 88)
        Me.pnlSearchControls.Name = "pnlSearchControls"
        Me.pnlSearchControls.Size = New System.Drawing.Size(576, 104)
        Me.pnlSearchControls.TabIndex = 3
        '
        'lvwImageLocation
        '
        Me.lvwImageLocation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwImageLocation.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvwImageLocation.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwImageLocation.FullRowSelect = True
        Me.lvwImageLocation.GridLines = True
        Me.lvwImageLocation.Location = New System.Drawing.Point(232, 104)
        Me.lvwImageLocation.Name = "lvwImageLocation"
        Me.lvwImageLocation.Size = New System.Drawing.Size(224, 88)
        Me.lvwImageLocation.TabIndex = 1
        Me.lvwImageLocation.UseCompatibleStateImageBehavior = False
        Me.lvwImageLocation.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Image Path"
        Me.ColumnHeader1.Width = 198
        '
        'lblSearchHeader
        '
        Me.lblSearchHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSearchHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblSearchHeader.Name = "lblSearchHeader"
        Me.lblSearchHeader.Size = New System.Drawing.Size(688, 32)
        Me.lblSearchHeader.TabIndex = 4
        '
        'txtSearch
        '
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.DataStyle = NewTexBoxControl.BISPLTextBox.DataStayles.Generic
        Me.txtSearch.DRequired = NewTexBoxControl.BISPLTextBox.DataRequired.NotRequired
        Me.txtSearch.EnterColor = System.Drawing.Color.Empty
        Me.txtSearch.ERequired = NewTexBoxControl.BISPLTextBox.EnterRequired.NotRequired
        Me.txtSearch.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.txtSearch.LeaveColor = System.Drawing.Color.Empty
        Me.txtSearch.Location = New System.Drawing.Point(232, 72)
        Me.txtSearch.MyText = Nothing
        Me.txtSearch.MyTextBoxColor = System.Drawing.Color.Empty
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.SecurityCode = Nothing
        Me.txtSearch.Size = New System.Drawing.Size(160, 22)
        Me.txtSearch.TabIndex = 3
        '
        'lblPnlSearch
        '
        Me.lblPnlSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblPnlSearch.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPnlSearch.Location = New System.Drawing.Point(232, 48)
        Me.lblPnlSearch.Name = "lblPnlSearch"
        Me.lblPnlSearch.Size = New System.Drawing.Size(88, 16)
        Me.lblPnlSearch.TabIndex = 2
        Me.lblPnlSearch.Text = "Enter Value"
        '
        'lblPnlSelectedItem
        '
        Me.lblPnlSelectedItem.BackColor = System.Drawing.Color.Transparent
        Me.lblPnlSelectedItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPnlSelectedItem.Location = New System.Drawing.Point(24, 48)
        Me.lblPnlSelectedItem.Name = "lblPnlSelectedItem"
        Me.lblPnlSelectedItem.Size = New System.Drawing.Size(160, 16)
        Me.lblPnlSelectedItem.TabIndex = 1
        Me.lblPnlSelectedItem.Text = "Select Item Form List"
        '
        'cmbSearchItem
        '
        Me.cmbSearchItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSearchItem.Location = New System.Drawing.Point(24, 72)
        Me.cmbSearchItem.Name = "cmbSearchItem"
        Me.cmbSearchItem.Size = New System.Drawing.Size(160, 21)
        Me.cmbSearchItem.TabIndex = 0
        '
        'lblHeader
        '
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(784, 24)
        Me.lblHeader.TabIndex = 0
        '
        'lvwBispl
        '
        Me.lvwBispl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lvwBispl.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvwBispl.FullRowSelect = True
        Me.lvwBispl.GridLines = True
        Me.lvwBispl.Location = New System.Drawing.Point(0, 32)
        Me.lvwBispl.Name = "lvwBispl"
        Me.lvwBispl.Size = New System.Drawing.Size(784, 608)
        Me.lvwBispl.TabIndex = 500
        Me.lvwBispl.UseCompatibleStateImageBehavior = False
        Me.lvwBispl.View = System.Windows.Forms.View.Details
        '
        'OFPictureDlg
        '
        '
        'frmProductMaster
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(784, 408)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmProductMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmProductMaster"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.pnlButton.ResumeLayout(False)
        Me.pnlSearchControls.ResumeLayout(False)
        Me.pnlSearchControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
