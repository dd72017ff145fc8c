' Shows a payment-detail report for one ID number between two dates, either as a grid on the form
' or as a printed report. Show and Print both run Is_Valid first. Load_Data queries the
' V#IdWisePaymentSummary view, fills GrdData row by row and appends a total row. Print_Report runs
' a similar query and hands the rows to RptIdWisePaySummary. RwNo holds the last data row written,
' and the row-change handler reads it to show the current position.
Imports System.Data.SqlClient
Public Class FrmRptIdWisePaySummary
    ''' <summary>
    ''' Count of data rows in GrdData after the last Load_Data. The total row sits at RwNo + 1.
    ''' </summary>
    Dim RwNo As Integer
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub
    Private Sub FrmRptIdWisePaySummary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CtrImg has to run before BackImage, because BackImage reads slots 2 and 3 of ctr, which
        ' CtrImg fills.
        Call CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        Call Load_GridProperties()
        DTPFrom.Focus()
    End Sub

    ''' <summary>
    ''' Escape asks for confirmation before closing. F5 resets both dates to today and clears the
    ''' ID, but leaves the grid as it is.
    ''' </summary>
    Private Sub FrmRptIdWisePaySummary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Dim msg As Boolean
            msg = MsgBox("Closing Window!! Are You Sure?..", MsgBoxStyle.YesNo, "Exit") = MsgBoxResult.Yes
            If (msg) = True Then
                Me.Close()
            End If
        End If

        '** F5 Key: All Clear
        If e.KeyCode = Keys.F5 Then
            DTPFrom.Value = Now
            DTPTo.Value = Now
            TxtIDNo.Text = ""
            DTPFrom.Focus()
        End If

    End Sub
    Private Sub CtrImg()
        path()
        ctr(2) = PnlBorder '' Control array for BackGround Image
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the image file once for each of the two controls in ctr slots 2 and 3. Image.FromFile
    ''' throws if the file is missing, and nothing here catches it. frm is not used.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
    End Function

    ''' <summary>
    ''' In this form, Enter on these controls moves focus to the next control by sending a Tab
    ''' keystroke.
    ''' </summary>
    Private Sub BtnExport_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnExport.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub BtnPrint_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnPrint.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub

    Private Sub BtnShow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BtnShow.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub
    Private Sub DTPFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown
        If e.KeyCode = Keys.Enter Then SendKeys.Send("{Tab}")
    End Sub
    Private Sub DTPTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPTo.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Focus stays on DTPTo until the range is valid. Is_Valid checks the same rule again
            ' before any query runs.
            If DTPFrom.Value > DTPTo.Value Then
                MsgBox("'To Date' Must be Greater than Or Equal to 'From Date'")
                DTPTo.Focus()
            Else
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub

    Private Sub Load_GridProperties()
        With GrdData
            ' Eight columns: column 0 is the S.No. header column, and columns 1 to 7 hold the
            ' fields that Load_Data writes. Rows = 2 leaves one blank data row, so BtnExport_Click
            ' can read row 1 before anything has been loaded.
            .Cols = 8
            .Rows = 2
            .Cell(0, 0).Text = "S.No."
            .Cell(0, 1).Text = "Party Code"
            .Cell(0, 2).Text = "Party Name"
            .Cell(0, 3).Text = "Ref No."
            .Cell(0, 4).Text = "Date"
            .Cell(0, 5).Text = "Amount"
            .Cell(0, 6).Text = "Narration"
            .Cell(0, 7).Text = "Type"
            .Column(1).Width = "80"
            .Column(2).Width = "220"
            .Column(3).Width = "120"
            .Column(4).Width = "90"
            .Column(5).Width = "100"
            .Column(6).Width = "210"
            .Column(7).Width = "140"
            .Locked = True
        End With
    End Sub
    Private Sub Load_Data()
        Dim MyDs As New DataSet
        Try
            RwNo = 0
            ' Cuts the grid back to its header row so that an earlier result never mixes with the
            ' new one.
            GrdData.Rows = 1
            ' Each single quote is doubled so that text containing apostrophes stays inside its
            ' SQL string literal. Dates go in as dd-MMM-yyyy text, and both ends of the range are
            ' inclusive.
            Dim MySql As String = "Select * from V#IdWisePaymentSummary Where IDNo ='" & Replace(TxtIDNo.Text, "'", "''") & "' AND Date>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' AND Date<= '" & Format(DTPTo.Value, "dd-MMM-yyyy") & "' And PartyCode='" & Replace(SoldCode, "'", "''") & "' ORDER BY Date,PartyCode"
            LblHeading.Text = "Payment Detail Report of ID No. [" & TxtIDNo.Text & "] From " & Format(DTPFrom.Value, "dd-MMM-yyyy") & " to  " & Format(DTPTo.Value, "dd-MMM-yyyy") & "."
            MyWs.RetrData(MyDs, "PaymentSummary", MySql, DsnName, UserName, Passw)
            If MyDs.Tables("PaymentSummary").Rows.Count > 0 Then
                For lCtr As Integer = 0 To MyDs.Tables("PaymentSummary").Rows.Count - 1
                    RwNo = RwNo + 1
                    ' Each record adds one grid row, so record lCtr ends up in grid row lCtr + 1,
                    ' the same as RwNo.
                    GrdData.Rows += 1
                    GrdData.Cell(RwNo, 1).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("PartyCode").ToString()
                    GrdData.Cell(RwNo, 2).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("PartyName").ToString()
                    GrdData.Cell(RwNo, 3).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("RefNo").ToString()
                    GrdData.Cell(RwNo, 4).Text = Format(MyDs.Tables("PaymentSummary").Rows(lCtr)("Date"), "dd-MMM-yyyy")
                    GrdData.Cell(RwNo, 5).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("Amount").ToString()
                    GrdData.Cell(RwNo, 6).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("Narration").ToString()
                    GrdData.Cell(RwNo, 7).Text = MyDs.Tables("PaymentSummary").Rows(lCtr)("PayType").ToString()
                Next
                ' When no records are found, RwNo stays 0, the label shows 0, and focus returns to
                ' the ID box for a new entry.
                LblTotalRecords.Text = RwNo
            Else
                LblTotalRecords.Text = RwNo
                MsgBox("No Record Found!!!", MsgBoxStyle.Exclamation, "Sorry!")
                TxtIDNo.Focus()
            End If
            ' Grid rows always number at least 1 here, so a total row is added even when no
            ' records were found. It then sits in row 1 and holds 0.
            If GrdData.Rows > 0 Then
                Dim CreditSum As Double
                ' Row 0 is the header, so the sum runs from row 1. Val reads the leading number in
                ' each cell, and a blank cell counts as 0. Example: amounts 100 and 250.5 give
                ' 350.5, which is written to row 3.
                For Ctr As Integer = 1 To GrdData.Rows - 1
                    CreditSum = CreditSum + Val(GrdData.Cell(Ctr, 5).Text)
                Next
                GrdData.Rows += 1
                GrdData.Cell(RwNo + 1, 5).Text = CreditSum
                GrdData.Cell(RwNo + 1, 4).Text = "Total : "
                GrdData.Cell(RwNo + 1, 4).BackColor = Color.Gainsboro
                GrdData.Cell(RwNo + 1, 5).BackColor = Color.Gainsboro
                GrdData.Cell(RwNo + 1, 4).Font = New Font("Verdana", 8.5, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
                GrdData.Cell(RwNo + 1, 5).Font = New Font("Verdana", 8.5, FontStyle.Bold Or FontStyle.Underline, GraphicsUnit.Point, CType(0, Byte))
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Print_Report()
        Dim MyDs As New DataSet
        Dim RptTitle As String
        Dim MyRpt As New RptIdWisePaySummary
        Try
            ' Same filter as Load_Data, but it renames Date to RptDate and PayType to Type and
            ' sorts by Date then RefNo. These names must match the fields RptIdWisePaySummary
            ' expects.
            Dim MySql As String = "Select PartyCode,PartyName,RefNo,Date as RptDate,Amount,IDNo,Narration,PayType as Type  from V#IdWisePaymentSummary WHere IDNo ='" & Replace(TxtIDNo.Text, "'", "''") & "' AND Date>='" & Format(DTPFrom.Value, "dd-MMM-yyyy") & "' AND Date<= '" & Format(DTPTo.Value, "dd-MMM-yyyy") & "' And PartyCode='" & Replace(SoldCode, "'", "''") & "' Order By Date,RefNo"
            RptTitle = "Payment Detail Report of ID No. [" & TxtIDNo.Text & "] From " & Format(DTPFrom.Value, "dd-MMM-yyyy") & " to  " & Format(DTPTo.Value, "dd-MMM-yyyy") & "."
            MyWs.RetrData(MyDs, "PaymentSummary", MySql, DsnName, UserName, Passw)
            With MyRpt
                .SetDataSource(MyDs.Tables("PaymentSummary"))
                .SetParameterValue("CompName", CompName)
                .SetParameterValue("CompAdd", CompAdd)
                .SetParameterValue("RptHeading", RptTitle)
            End With
            ' The viewer is shown non-modally, so this method returns while the report is still
            ' open.
            Dim frmView As New frmViewer(MyRpt)
            frmView.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' When a check fails, Exit Function returns the default False. Only when both checks pass does
    ''' it return True.
    ''' </summary>
    Private Function Is_Valid() As Boolean
        If DTPFrom.Value > DTPTo.Value Then
            MsgBox("'To Date' Must be Greater than Or Equal to 'From Date'")
            DTPTo.Focus()
            Exit Function
        End If
        If Trim(TxtIDNo.Text) = "" Then
            MsgBox("Please Enter ID No.")
            TxtIDNo.Focus()
            Exit Function
        End If
        Return True
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' The button is disabled and a wait cursor is shown while the query runs. Both are
        ' restored even when validation fails, because Load_Data catches its own exceptions.
        BtnShow.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Is_Valid() = True Then
            Call Load_Data()
        End If
        BtnShow.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExport.Click
        BtnExport.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ' After a load with no records, row 1 is the total row, which fills only columns 4 and 5.
        ' Blank Party Name and Ref No in row 1 therefore mean there is nothing to export.
        If GrdData.Cell(1, 2).Text = "" And GrdData.Cell(1, 3).Text = "" Then
            MsgBox("No Data to Export.")
        Else
            If GrdData.ExportToExcel("", True, False) Then
                MsgBox("Export Successfully.", 64, "Export")
            End If
        End If
        DTPFrom.Focus()
        BtnExport.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        BtnPrint.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        If Is_Valid() = True Then
            Call Print_Report()
        End If
        BtnPrint.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.Close()
    End Sub

    Private Sub GrdData_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles GrdData.RowColChange
        Dim lCtr As Integer
        lCtr = GrdData.ActiveCell.Row
        ' Shows the party code and name of the active row, plus its position against RwNo. On the
        ' total row the position reads RwNo + 1 over RwNo.
        LblParty.Text = GrdData.Cell(lCtr, 1).Text & " - " & GrdData.Cell(lCtr, 2).Text
        LblTotalRecords.Text = lCtr & "/" & RwNo
    End Sub

End Class
