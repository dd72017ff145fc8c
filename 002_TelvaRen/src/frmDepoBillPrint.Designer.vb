<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepoBillPrint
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

    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents cmbBillNo As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents rbPuc As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdc As System.Windows.Forms.RadioButton
    Friend WithEvents rbMember As System.Windows.Forms.RadioButton
    Friend WithEvents rbShoppy As System.Windows.Forms.RadioButton
    Friend WithEvents rbDepot As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents RBSuperStockist As System.Windows.Forms.RadioButton
    Friend WithEvents RBCPS As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepoBillPrint))
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.pnlControls = New System.Windows.Forms.Panel()
        Me.RBSuperStockist = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rbDepot = New System.Windows.Forms.RadioButton()
        Me.rbShoppy = New System.Windows.Forms.RadioButton()
        Me.rbMember = New System.Windows.Forms.RadioButton()
        Me.rbAdc = New System.Windows.Forms.RadioButton()
        Me.rbPuc = New System.Windows.Forms.RadioButton()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdShow = New System.Windows.Forms.Button()
        Me.cmbBillNo = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpTo = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.RBCPS = New System.Windows.Forms.RadioButton()
        Me.pnlBorder.SuspendLayout()
        Me.pnlControls.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.pnlControls)
        Me.pnlBorder.Controls.Add(Me.lblHeader)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 0)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(608, 184)
        Me.pnlBorder.TabIndex = 1
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.RBCPS)
        Me.pnlControls.Controls.Add(Me.RBSuperStockist)
        Me.pnlControls.Controls.Add(Me.Label4)
        Me.pnlControls.Controls.Add(Me.rbDepot)
        Me.pnlControls.Controls.Add(Me.rbShoppy)
        Me.pnlControls.Controls.Add(Me.rbMember)
        Me.pnlControls.Controls.Add(Me.rbAdc)
        Me.pnlControls.Controls.Add(Me.rbPuc)
        Me.pnlControls.Controls.Add(Me.cmdExit)
        Me.pnlControls.Controls.Add(Me.cmdShow)
        Me.pnlControls.Controls.Add(Me.cmbBillNo)
        Me.pnlControls.Controls.Add(Me.Label3)
        Me.pnlControls.Controls.Add(Me.dtpTo)
        Me.pnlControls.Controls.Add(Me.Label2)
        Me.pnlControls.Controls.Add(Me.dtpFrom)
        Me.pnlControls.Controls.Add(Me.Label1)
        Me.pnlControls.Location = New System.Drawing.Point(-1, 32)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(608, 152)
        Me.pnlControls.TabIndex = 1
        '
        'RBSuperStockist
        '
        Me.RBSuperStockist.AutoSize = True
        Me.RBSuperStockist.BackColor = System.Drawing.Color.Transparent
        Me.RBSuperStockist.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBSuperStockist.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBSuperStockist.Location = New System.Drawing.Point(480, 34)
        Me.RBSuperStockist.Name = "RBSuperStockist"
        Me.RBSuperStockist.Size = New System.Drawing.Size(118, 17)
        Me.RBSuperStockist.TabIndex = 14
        Me.RBSuperStockist.Text = "Super Stockist"
        Me.RBSuperStockist.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 12)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Select Bill Type"
        '
        'rbDepot
        '
        Me.rbDepot.AutoSize = True
        Me.rbDepot.BackColor = System.Drawing.Color.Transparent
        Me.rbDepot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDepot.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDepot.Location = New System.Drawing.Point(480, 11)
        Me.rbDepot.Name = "rbDepot"
        Me.rbDepot.Size = New System.Drawing.Size(120, 17)
        Me.rbDepot.TabIndex = 12
        Me.rbDepot.Text = "Stock Transfer"
        Me.rbDepot.UseVisualStyleBackColor = False
        '
        'rbShoppy
        '
        Me.rbShoppy.AutoSize = True
        Me.rbShoppy.BackColor = System.Drawing.Color.Transparent
        Me.rbShoppy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbShoppy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbShoppy.Location = New System.Drawing.Point(231, 11)
        Me.rbShoppy.Name = "rbShoppy"
        Me.rbShoppy.Size = New System.Drawing.Size(48, 17)
        Me.rbShoppy.TabIndex = 11
        Me.rbShoppy.Text = "EPC"
        Me.rbShoppy.UseVisualStyleBackColor = False
        '
        'rbMember
        '
        Me.rbMember.AutoSize = True
        Me.rbMember.BackColor = System.Drawing.Color.Transparent
        Me.rbMember.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbMember.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMember.Location = New System.Drawing.Point(124, 11)
        Me.rbMember.Name = "rbMember"
        Me.rbMember.Size = New System.Drawing.Size(94, 17)
        Me.rbMember.TabIndex = 10
        Me.rbMember.Text = "Distributor"
        Me.rbMember.UseVisualStyleBackColor = False
        '
        'rbAdc
        '
        Me.rbAdc.AutoSize = True
        Me.rbAdc.BackColor = System.Drawing.Color.Transparent
        Me.rbAdc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbAdc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAdc.Location = New System.Drawing.Point(360, 11)
        Me.rbAdc.Name = "rbAdc"
        Me.rbAdc.Size = New System.Drawing.Size(116, 17)
        Me.rbAdc.TabIndex = 9
        Me.rbAdc.Text = "Arogya Vatika"
        Me.rbAdc.UseVisualStyleBackColor = False
        '
        'rbPuc
        '
        Me.rbPuc.AutoSize = True
        Me.rbPuc.BackColor = System.Drawing.Color.Transparent
        Me.rbPuc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPuc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPuc.Location = New System.Drawing.Point(296, 11)
        Me.rbPuc.Name = "rbPuc"
        Me.rbPuc.Size = New System.Drawing.Size(49, 17)
        Me.rbPuc.TabIndex = 8
        Me.rbPuc.Text = "PUC"
        Me.rbPuc.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(112, 112)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(88, 24)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Exit"
        '
        'cmdShow
        '
        Me.cmdShow.BackgroundImage = CType(resources.GetObject("cmdShow.BackgroundImage"), System.Drawing.Image)
        Me.cmdShow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.Location = New System.Drawing.Point(16, 112)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(88, 24)
        Me.cmdShow.TabIndex = 6
        Me.cmdShow.Text = "Show"
        '
        'cmbBillNo
        '
        Me.cmbBillNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBillNo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbBillNo.Location = New System.Drawing.Point(124, 72)
        Me.cmbBillNo.Name = "cmbBillNo"
        Me.cmbBillNo.Size = New System.Drawing.Size(328, 21)
        Me.cmbBillNo.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Select Bill No."
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(308, 40)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(144, 21)
        Me.dtpTo.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(276, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "To"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(124, 40)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(144, 21)
        Me.dtpFrom.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "From Date"
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(608, 32)
        Me.lblHeader.TabIndex = 0
        '
        'RBCPS
        '
        Me.RBCPS.AutoSize = True
        Me.RBCPS.BackColor = System.Drawing.Color.Transparent
        Me.RBCPS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RBCPS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RBCPS.Location = New System.Drawing.Point(480, 57)
        Me.RBCPS.Name = "RBCPS"
        Me.RBCPS.Size = New System.Drawing.Size(48, 17)
        Me.RBCPS.TabIndex = 15
        Me.RBCPS.Text = "CPS"
        Me.RBCPS.UseVisualStyleBackColor = False
        '
        'frmDepoBillPrint
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(608, 184)
        Me.Controls.Add(Me.pnlBorder)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDepoBillPrint"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDepoBillPrint"
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlControls.ResumeLayout(False)
        Me.pnlControls.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
