<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDepoCardTransactionDetail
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

    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents dtpFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents cmdShow As System.Windows.Forms.Button
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents pnlControls As System.Windows.Forms.Panel
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbPName As System.Windows.Forms.ComboBox
    Friend WithEvents rbPuc As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdc As System.Windows.Forms.RadioButton
    Friend WithEvents rbMPuc As System.Windows.Forms.RadioButton
    Friend WithEvents pnlParty As System.Windows.Forms.Panel
    Friend WithEvents rbParty As System.Windows.Forms.RadioButton
    Friend WithEvents rbDetail As System.Windows.Forms.RadioButton
    Friend WithEvents rbSummary As System.Windows.Forms.RadioButton
    Friend WithEvents grpOption As System.Windows.Forms.GroupBox
    Friend WithEvents rbShoppy As System.Windows.Forms.RadioButton
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDepoCardTransactionDetail))
        Me.pnlControls = New System.Windows.Forms.Panel
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.grpOption = New System.Windows.Forms.GroupBox
        Me.rbParty = New System.Windows.Forms.RadioButton
        Me.rbDetail = New System.Windows.Forms.RadioButton
        Me.rbSummary = New System.Windows.Forms.RadioButton
        Me.cmbPName = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpFrom = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.rbMPuc = New System.Windows.Forms.RadioButton
        Me.rbAdc = New System.Windows.Forms.RadioButton
        Me.rbPuc = New System.Windows.Forms.RadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdShow = New System.Windows.Forms.Button
        Me.cmdExit = New System.Windows.Forms.Button
        Me.pnlParty = New System.Windows.Forms.Panel
        Me.rbShoppy = New System.Windows.Forms.RadioButton
        Me.lblHeader = New System.Windows.Forms.Label
        Me.pnlControls.SuspendLayout()
        Me.pnlBorder.SuspendLayout()
        Me.grpOption.SuspendLayout()
        Me.pnlParty.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlControls
        '
        Me.pnlControls.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlControls.Controls.Add(Me.pnlBorder)
        Me.pnlControls.Controls.Add(Me.lblHeader)
        Me.pnlControls.Location = New System.Drawing.Point(0, 0)
        Me.pnlControls.Name = "pnlControls"
        Me.pnlControls.Size = New System.Drawing.Size(488, 264)
        Me.pnlControls.TabIndex = 0
        '
        'pnlBorder
        '
        Me.pnlBorder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlBorder.Controls.Add(Me.grpOption)
        Me.pnlBorder.Controls.Add(Me.cmbPName)
        Me.pnlBorder.Controls.Add(Me.Label1)
        Me.pnlBorder.Controls.Add(Me.dtpTo)
        Me.pnlBorder.Controls.Add(Me.Label4)
        Me.pnlBorder.Controls.Add(Me.dtpFrom)
        Me.pnlBorder.Controls.Add(Me.Label3)
        Me.pnlBorder.Controls.Add(Me.Label5)
        Me.pnlBorder.Controls.Add(Me.rbMPuc)
        Me.pnlBorder.Controls.Add(Me.rbAdc)
        Me.pnlBorder.Controls.Add(Me.rbPuc)
        Me.pnlBorder.Controls.Add(Me.Label2)
        Me.pnlBorder.Controls.Add(Me.cmdShow)
        Me.pnlBorder.Controls.Add(Me.cmdExit)
        Me.pnlBorder.Controls.Add(Me.pnlParty)
        Me.pnlBorder.Location = New System.Drawing.Point(0, 40)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(488, 224)
        Me.pnlBorder.TabIndex = 1
        '
        'grpOption
        '
        Me.grpOption.Controls.Add(Me.rbParty)
        Me.grpOption.Controls.Add(Me.rbDetail)
        Me.grpOption.Controls.Add(Me.rbSummary)
        Me.grpOption.Font = New System.Drawing.Font("Georgia", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpOption.Location = New System.Drawing.Point(8, 136)
        Me.grpOption.Name = "grpOption"
        Me.grpOption.Size = New System.Drawing.Size(408, 40)
        Me.grpOption.TabIndex = 19
        Me.grpOption.TabStop = False
        Me.grpOption.Text = "Report Option"
        '
        'rbParty
        '
        Me.rbParty.BackColor = System.Drawing.Color.Transparent
        Me.rbParty.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbParty.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbParty.Location = New System.Drawing.Point(248, 16)
        Me.rbParty.Name = "rbParty"
        Me.rbParty.Size = New System.Drawing.Size(160, 16)
        Me.rbParty.TabIndex = 18
        Me.rbParty.Text = "Party Wise Summary"
        Me.rbParty.UseVisualStyleBackColor = False
        '
        'rbDetail
        '
        Me.rbDetail.BackColor = System.Drawing.Color.Transparent
        Me.rbDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbDetail.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbDetail.Location = New System.Drawing.Point(8, 16)
        Me.rbDetail.Name = "rbDetail"
        Me.rbDetail.Size = New System.Drawing.Size(128, 16)
        Me.rbDetail.TabIndex = 17
        Me.rbDetail.Text = "Bill Wise Report"
        Me.rbDetail.UseVisualStyleBackColor = False
        '
        'rbSummary
        '
        Me.rbSummary.BackColor = System.Drawing.Color.Transparent
        Me.rbSummary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbSummary.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbSummary.Location = New System.Drawing.Point(144, 16)
        Me.rbSummary.Name = "rbSummary"
        Me.rbSummary.Size = New System.Drawing.Size(88, 16)
        Me.rbSummary.TabIndex = 16
        Me.rbSummary.Text = "Summary"
        Me.rbSummary.UseVisualStyleBackColor = False
        '
        'cmbPName
        '
        Me.cmbPName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPName.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbPName.Location = New System.Drawing.Point(160, 48)
        Me.cmbPName.Name = "cmbPName"
        Me.cmbPName.Size = New System.Drawing.Size(232, 22)
        Me.cmbPName.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Select Party"
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "dd-MMM-yyyy"
        Me.dtpTo.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(256, 104)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(128, 21)
        Me.dtpTo.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(224, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 16)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "To"
        '
        'dtpFrom
        '
        Me.dtpFrom.CustomFormat = "dd-MMM-yyyy"
        Me.dtpFrom.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpFrom.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFrom.Location = New System.Drawing.Point(72, 104)
        Me.dtpFrom.Name = "dtpFrom"
        Me.dtpFrom.Size = New System.Drawing.Size(136, 21)
        Me.dtpFrom.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(24, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "From"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(129, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Select Time Period"
        '
        'rbMPuc
        '
        Me.rbMPuc.BackColor = System.Drawing.Color.Transparent
        Me.rbMPuc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbMPuc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMPuc.Location = New System.Drawing.Point(288, 16)
        Me.rbMPuc.Name = "rbMPuc"
        Me.rbMPuc.Size = New System.Drawing.Size(104, 16)
        Me.rbMPuc.TabIndex = 3
        Me.rbMPuc.Text = "MEGA MART"
        Me.rbMPuc.UseVisualStyleBackColor = False
        Me.rbMPuc.Visible = False
        '
        'rbAdc
        '
        Me.rbAdc.BackColor = System.Drawing.Color.Transparent
        Me.rbAdc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbAdc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbAdc.Location = New System.Drawing.Point(224, 16)
        Me.rbAdc.Name = "rbAdc"
        Me.rbAdc.Size = New System.Drawing.Size(56, 16)
        Me.rbAdc.TabIndex = 2
        Me.rbAdc.Text = "PUC"
        Me.rbAdc.UseVisualStyleBackColor = False
        '
        'rbPuc
        '
        Me.rbPuc.BackColor = System.Drawing.Color.Transparent
        Me.rbPuc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbPuc.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbPuc.Location = New System.Drawing.Point(144, 16)
        Me.rbPuc.Name = "rbPuc"
        Me.rbPuc.Size = New System.Drawing.Size(72, 16)
        Me.rbPuc.TabIndex = 1
        Me.rbPuc.Text = "Branch"
        Me.rbPuc.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Select Party Type"
        '
        'cmdShow
        '
        Me.cmdShow.BackgroundImage = CType(resources.GetObject("cmdShow.BackgroundImage"), System.Drawing.Image)
        Me.cmdShow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdShow.Location = New System.Drawing.Point(16, 184)
        Me.cmdShow.Name = "cmdShow"
        Me.cmdShow.Size = New System.Drawing.Size(104, 24)
        Me.cmdShow.TabIndex = 7
        Me.cmdShow.Text = "Show"
        '
        'cmdExit
        '
        Me.cmdExit.BackgroundImage = CType(resources.GetObject("cmdExit.BackgroundImage"), System.Drawing.Image)
        Me.cmdExit.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.Location = New System.Drawing.Point(136, 184)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(104, 24)
        Me.cmdExit.TabIndex = 8
        Me.cmdExit.Text = "Exit"
        '
        'pnlParty
        '
        Me.pnlParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlParty.Controls.Add(Me.rbShoppy)
        Me.pnlParty.Location = New System.Drawing.Point(8, 8)
        Me.pnlParty.Name = "pnlParty"
        Me.pnlParty.Size = New System.Drawing.Size(472, 32)
        Me.pnlParty.TabIndex = 15
        '
        'rbShoppy
        '
        Me.rbShoppy.BackColor = System.Drawing.Color.Transparent
        Me.rbShoppy.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbShoppy.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbShoppy.Location = New System.Drawing.Point(392, 8)
        Me.rbShoppy.Name = "rbShoppy"
        Me.rbShoppy.Size = New System.Drawing.Size(72, 16)
        Me.rbShoppy.TabIndex = 20
        Me.rbShoppy.Text = "Shoppy"
        Me.rbShoppy.UseVisualStyleBackColor = False
        Me.rbShoppy.Visible = False
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.CornflowerBlue
        Me.lblHeader.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.lblHeader.Location = New System.Drawing.Point(0, 0)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(488, 40)
        Me.lblHeader.TabIndex = 0
        '
        'frmDepoCardTransactionDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(496, 264)
        Me.Controls.Add(Me.pnlControls)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDepoCardTransactionDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmDepoCardTransactionDetail"
        Me.pnlControls.ResumeLayout(False)
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlBorder.PerformLayout()
        Me.grpOption.ResumeLayout(False)
        Me.pnlParty.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
