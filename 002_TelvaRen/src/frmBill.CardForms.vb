' Manages three jobs for the bill form: issuing pre-generated form numbers to a bill, setting the
' party-entry mode from the chosen category, and logging in from a smart card. GenerateSeries
' builds one T-SQL batch for the current LId/GroupId pair. The batch assigns the lowest free form
' numbers of a product, held by the seller, to the bill's party, then rebuilds the bill's
' TrnFormGeneration rows. IssueSeries reads the free numbers and records where a series starts in
' CntSeries. GetFtype sets GroupId from cmbCategory, and GenerateSeries branches on that value.
' CardProcess fills FType, CNo and CCode from the card and puts the party code into txtPartyCode.
Imports FlexCell.Constants
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmBill
    Inherits System.Windows.Forms.Form

#Region " AutoFormGeneration "
    ''' <summary>
    ''' Works on grid row rw and on the fields Qty, BillNo, SoldCode, LId and GroupId. The
    ''' LId/GroupId pair picks the batch. The branches differ only in three ways: whether
    ''' LastModified becomes 'Y', whether ActiveStatus is set to 'N' or 'Y', and whether candidate
    ''' rows must still have a blank LastModified.
    ''' </summary>
    Private Function GenerateSeries(ByVal ProdCode As String)
        Dim dtLotNo As New DataTable, i As Integer, tmpSeries As String, k As Integer
        Dim cmd As New System.Data.SqlClient.SqlCommand, sqlSelect As String
        Dim sqlUpdate As String, Ds As New DataSet
        ' Nothing is sent to the database unless column 15 of the current row holds exactly "Y".
        If dtInward.Cell(rw, 15).Text = "Y" Then
            ' Doubles single quotes so each value can sit inside a SQL string literal. For
            ' example, O'Neil becomes O''Neil. Qty is concatenated as the TOP count without this
            ' step.
            Dim PartyCode As String = Replace(txtPartyCode.Text, "'", "''")
            Dim BillNoVal As String = Replace(CStr(BillNo), "'", "''")
            Dim SoldCodeVal As String = Replace(CStr(SoldCode), "'", "''")
            ' ProdCode is passed ByVal, so reassigning it here does not change the caller's
            ' variable.
            ProdCode = Replace(ProdCode, "'", "''")
            ' LId 1 with group 1 leaves LastModified blank and does not touch ActiveStatus. Every
            ' other branch stamps LastModified='Y'.
            If LId = 1 And GroupId = 1 Then
                ' The UPDATE picks Top Qty rows in ascending FormNo among rows with
                ' GeneratedBy='Y', Fcode equal to the seller, ActiveStatus 'N' and this product.
                ' For example, with Qty 3 and free numbers 101 to 105, rows 101, 102 and 103 get
                ' this ChallanNo and the party's Fcode. The DELETE and INSERT then rebuild the
                ' trace from every row carrying this ChallanNo. Repeating the call for another
                ' product on the same bill therefore leaves one trace row per form number.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                             "SELECT @TranName = 'MyTransaction';" & _
                                             "BEGIN TRANSACTION @TranName;" & _
                                             "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified=''" & _
                                             ",Fcode='" & PartyCode & "'" & _
                                             ",SoldBy='" & SoldCodeVal & "'" & _
                                             ",Remarks='Bill Issued To" & PartyCode & "'" & _
                                             "where FormNo in (Select Top " & Qty & " FormNo" & _
                                             " from M_FormGeneration where GeneratedBy='Y'" & _
                                             " and LastModified=''and Fcode='" & SoldCodeVal & "' and" & _
                                             " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                             "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                             "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                             " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                             " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                             "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 1 And (GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8) Then
                ' Same batch as the first branch, except issued rows get LastModified='Y' and
                ' ActiveStatus is explicitly set to 'N'.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                             "SELECT @TranName = 'MyTransaction';" & _
                                             "BEGIN TRANSACTION @TranName;" & _
                                             "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                             ",Fcode='" & PartyCode & "',SoldBy='" & SoldCodeVal & "'" & _
                                             ",ActiveStatus='N',Remarks='Bill Issued To" & PartyCode & "'" & _
                                             "where FormNo in (Select Top " & Qty & " FormNo" & _
                                             " from M_FormGeneration where GeneratedBy='Y'" & _
                                             " and LastModified=''and Fcode='" & SoldCodeVal & "' and" & _
                                             " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                             "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                             "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                             " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                             " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                             "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 1 And GroupId = 6 Then
                ' For group 6 under LId 1, issued rows are switched to ActiveStatus='Y'. They
                ' still must have a blank LastModified to be picked.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                             "SELECT @TranName = 'MyTransaction';" & _
                                             "BEGIN TRANSACTION @TranName;" & _
                                             "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                             ",FCode='" & PartyCode & "'" & _
                                             ",SoldBy='" & SoldCodeVal & "'" & _
                                             ",ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & "'" & _
                                             "where FormNo in (Select Top " & Qty & " FormNo" & _
                                             " from M_FormGeneration where GeneratedBy='Y'" & _
                                             " and LastModified=''and Fcode='" & SoldCodeVal & "' and" & _
                                             " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                             "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                             "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                             " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                             " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                             "COMMIT TRANSACTION MyTransaction "
            ElseIf LId = 2 And GroupId = 6 Then
                ' Drops the LastModified='' condition from the selection. A seller-held row with
                ' ActiveStatus 'N' can be picked even if LastModified is already set.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                             "SELECT @TranName = 'MyTransaction';" & _
                                             "BEGIN TRANSACTION @TranName;" & _
                                             "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                             ",FCode='" & PartyCode & "'" & _
                                             ",SoldBy='" & SoldCodeVal & "'" & _
                                             ",ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & "'" & _
                                             "where FormNo in(Select Top " & Qty & " FormNo" & _
                                             " from M_FormGeneration where GeneratedBy='Y'" & _
                                             " and Fcode='" & SoldCodeVal & "' and" & _
                                             " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                             "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                             "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                             " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                             " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                             "COMMIT TRANSACTION MyTransaction"
            ElseIf (LId = 3 Or LId = 7) And GroupId = 6 Then
                ' LId 3 and LId 7 send exactly the same batch as LId 2 with group 6.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                            "SELECT @TranName = 'MyTransaction';" & _
                                            "BEGIN TRANSACTION @TranName;" & _
                                            "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                            ",FCode='" & PartyCode & "'" & _
                                            ",SoldBy='" & SoldCodeVal & "'" & _
                                            ",ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & "'" & _
                                            "where FormNo in(Select Top " & Qty & " FormNo" & _
                                            " from M_FormGeneration where GeneratedBy='Y'" & _
                                            " and Fcode='" & SoldCodeVal & "' and" & _
                                            " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                            "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                            "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                            " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                            " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                            "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 4 And GroupId <> 6 Then
                ' Covers every group except 6 for LId 4. Issued rows keep ActiveStatus 'N', and
                ' there is no LastModified filter.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                  "SELECT @TranName = 'MyTransaction';" & _
                                  "BEGIN TRANSACTION @TranName;" & _
                                  "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                  ",Fcode='" & PartyCode & "'" & _
                                  ",SoldBy='" & SoldCodeVal & "'" & _
                                  ",ActiveStatus='N',Remarks='Bill Issued To" & PartyCode & "'" & _
                                  "where FormNo in(Select Top " & Qty & " FormNo" & _
                                  " from M_FormGeneration where GeneratedBy='Y'" & _
                                  " and Fcode='" & SoldCodeVal & "' and" & _
                                  " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                  "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                  "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                  " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                  " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                  "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 4 And GroupId = 6 Then
                ' Like the other branches, this one deletes the existing rows for the bill from
                ' TrnFormGeneration before inserting.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                "SELECT @TranName = 'MyTransaction';" & _
                                "BEGIN TRANSACTION @TranName;" & _
                                "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                ",Fcode='" & PartyCode & "'" & _
                                ",SoldBy='" & SoldCodeVal & "'" & _
                                ",ActiveStatus='Y',Remarks='Bill Issued To" & PartyCode & "'" & _
                                "where FormNo in(Select Top " & Qty & " FormNo" & _
                                " from M_FormGeneration where GeneratedBy='Y'" & _
                                " and Fcode='" & SoldCodeVal & "' and" & _
                                " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                "COMMIT TRANSACTION MyTransaction"
            ElseIf LId = 8 And (GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 1) Then
                ' LId 8 with groups 1 to 4 behaves like LId 4 outside group 6. It marks
                ' LastModified 'Y', sets ActiveStatus 'N' and applies no LastModified filter.
                sqlUpdate = "DECLARE @TranName VARCHAR(20);" & _
                                             "SELECT @TranName = 'MyTransaction';" & _
                                             "BEGIN TRANSACTION @TranName;" & _
                                             "Update M_FormGeneration Set ChallanNo='" & BillNoVal & "',LastModified='Y'" & _
                                             ",FCode='" & PartyCode & "'" & _
                                             ",SoldBy='" & SoldCodeVal & "'" & _
                                             ",ActiveStatus='N',Remarks='Bill Issued To" & PartyCode & "'" & _
                                             "where FormNo in(Select Top " & Qty & " FormNo" & _
                                             " from M_FormGeneration where GeneratedBy='Y'" & _
                                             " and Fcode='" & SoldCodeVal & "' and" & _
                                             " ActiveStatus='N' and ProdId='" & ProdCode & "' Order By FormNo);" & _
                                             "Delete from TrnFormGeneration where InvoiceNo in('" & BillNoVal & "');" & _
                                             "Insert Into TrnFormGeneration(FormNo,InvoiceNo,FCode,SoldBy,Remarks,RecTimeStamp)" & _
                                             " (Select FormNo,ChallanNo,FCode,SoldBy,'' as Remarks,GetDate() as RecTimeStamp" & _
                                             " from M_Formgeneration where ChallanNo='" & BillNoVal & "')" & _
                                             "COMMIT TRANSACTION MyTransaction"
            End If
            ' The batch runs through MyWs.FireQuery with the DSN and credentials held in fields,
            ' not through the cnn connection that IssueSeries uses.
            MyWs.FireQuery(sqlUpdate, DsnName, UserName, Passw)
        End If
        ' The function has no declared type, so it returns Object and gives back Nothing on every
        ' path. Callers get no count of issued numbers.
        Return Nothing
    End Function
#End Region
    ''' <summary>
    ''' Only does work when CardIssue is "Y". Otherwise the function falls through and returns the
    ''' Boolean default, False. It returns True whenever at least one free number exists, even if
    ''' the grid quantity is zero.
    ''' </summary>
    Private Function IssueSeries(ByVal ProductCode As String) As Boolean
        'collecting Form no from tabel M_FormGeneration    
        Dim cmd As New System.Data.SqlClient.SqlCommand, i As Integer, j As Integer
        Dim sqlSelect As String, SSTmp As Integer
        Dim SeriesFrom As Integer
        Dim dt As New DataTable, da As SqlDataAdapter

        If CardIssue = "Y" Then
            ' Free numbers here are rows with a blank LastModified, Fcode 'WR' and ActiveStatus
            ' 'Y'. They come back sorted so that consecutive rows can be checked for gaps.
            sqlSelect = "Select FormNo from M_FormGeneration where LastModified='' " & _
                              "and Fcode='WR' and ActiveStatus='Y' and ProdId=@ProdId  " & _
                              " Order By FormNo"
            da = New SqlDataAdapter(sqlSelect, cnn)
            ' The product code goes in as the @ProdId parameter. The If operator turns a Nothing
            ' code into an empty string, so the parameter always receives a string.
            da.SelectCommand.Parameters.AddWithValue("@ProdId", If(ProductCode, ""))
            ' A load error is shown in a message box and swallowed. dt then stays empty and the
            ' function returns False.
            Try : da.Fill(dt) : Catch ex As Exception : MsgBox(ex.Message) : End Try
            If dt.Rows.Count > 0 Then
                IssueSeries = True
                ' The loop stops at the number of rows returned, so dt.Rows(i) stays in range even
                ' when the quantity in column 8 is larger.
                For i = 0 To Math.Min(dtInward.Cell(rw, 8).IntegerValue, dt.Rows.Count) - 1

                    ' SSTmp starts at 0, so the first row takes this branch. If a FormNo of 0 were
                    ' returned, the next row would take it again.
                    If SSTmp = 0 Then

                        ' Assigning the column value to Integer variables relies on VB's implicit
                        ' conversion of the FormNo value.
                        SSTmp = dt.Rows(i)("FormNo")
                        ' CntSeries is the only result that leaves the method besides the return
                        ' value. SeriesFrom and SSTmp are local.
                        CntSeries = dt.Rows(i)("FormNo")

                        SeriesFrom = SSTmp
                    Else

                        ' The run grows only when the next number is exactly one more than the
                        ' current end, and a gap stops it for good. For example, with rows 50, 51,
                        ' 52, 60, 61 and a quantity of 5, SSTmp goes 50, 51, 52 and stays at 52.
                        If SSTmp + 1 = dt.Rows(i)("FormNo") Then
                            SSTmp = dt.Rows(i)("FormNo")
                        End If

                    End If
                Next
            Else
                IssueSeries = False
            End If
        End If

    End Function
    ''' <summary>
    ''' Sets the entry mode from LId and the selected category. It writes FType and GroupId, and
    ''' changes the party labels, the cash/card options and the detail and balance panels. The
    ''' branches are tested in order, so GroupId 6 and 9 match for any LId before the LId 4 checks
    ''' are reached.
    ''' </summary>
    Private Sub GetFtype()
        Dim cmd As New System.Data.SqlClient.SqlCommand, Ds As New DataSet
        Dim dtType As New DataTable, da As SqlDataAdapter, sqlSelect As String
        Try
            ' When Flag is 0 the method leaves at once, keeping the previous SupplierId, GroupId
            ' and FType.
            If Flag = 0 Then Exit Sub
            ' Reads the first row of M_GroupMaster in GroupDs. If that table has no rows, the
            ' exception lands in the Catch block and nothing below runs.
            SupplierId = GroupDs.Tables("M_GroupMaster").Rows(0)("GroupId")
            ' Val turns a non-numeric selection into 0. No branch matches 0, so FType and the
            ' controls keep their earlier state.
            GroupId = Val(cmbCategory.SelectedValue)
            ' For LId 1 and 8, groups 1 to 4 all use the same party-name layout with the balance
            ' panel shown. They differ only in the FType code set.
            If (LId = 1 Or LId = 8) And GroupId = 1 Then
                txtPartyName.DataStyle = 1
                FType = "D"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True
            ElseIf (LId = 1 Or LId = 8) And GroupId = 2 Then
                txtPartyName.DataStyle = 1
                FType = "P"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True
            ElseIf (LId = 1 Or LId = 8) And GroupId = 3 Then
                txtPartyName.DataStyle = 1
                FType = "A"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True
            ElseIf (LId = 1 Or LId = 8) And GroupId = 4 Then
                txtPartyName.DataStyle = 1
                FType = "MP"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True
            ElseIf GroupId = 6 Then
                FType = "M"
                txtPartyName.DataStyle = 2
                Me.Label4.Text = "Enter Id No."
                Label5.Text = "Party Name"
                Me.Label17.Text = "Voucher Amt."
                rbByCard.Visible = True
                rbByCash.Visible = True
                pnlDInfo.Visible = True
                pnlBalance.Visible = True

            ElseIf (LId = 1 Or LId = 8) And GroupId = 8 Then
                txtPartyName.DataStyle = 1
                FType = "SP"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf GroupId = 9 Then
                txtPartyName.DataStyle = 1
                FType = "R"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
            ElseIf LId = 4 And GroupId = 2 Then
                txtPartyName.DataStyle = 1
                FType = "P"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf LId = 4 And GroupId = 3 Then
                txtPartyName.DataStyle = 1
                FType = "A"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True
            ElseIf LId = 4 And GroupId = 8 Then
                txtPartyName.DataStyle = 1
                FType = "SP"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = False
            ElseIf (LId = 1 Or LId = 4 Or LId = 8) And GroupId = 7 Then
                txtPartyName.DataStyle = 1
                FType = "C"
                Me.Label4.Text = "Party Name"
                Label5.Text = "Party Code"
                rbByCash.Visible = False
                rbByCard.Visible = False
                pnlDInfo.Visible = False
                pnlBalance.Visible = True

            End If
        Catch ex As Exception
            ' The suffix marks the message as coming from this method.
            MsgBox(ex.Message & " GtType")
        End Try
    End Sub
    ''' <summary>
    ''' Connects to the card through SCard, verifies the PIN, reads three fields and disconnects. It
    ''' then logs in with the card number. The key must be set from the first field before the other
    ''' two fields are decrypted. txtScard is hidden and serves only as a scratch buffer between
    ''' reads.
    ''' </summary>
    Private Sub CardProcess()
        txtScard.Visible = False
        SCard.SecurityCode = "YOUR_SECURITY_CODE"
        SCard.SecCode = "YOUR_SEC_CODE"
        SCard.PinNo = "YOUR_PIN_NO"
        SCard.Connect()
        Dim CardStr As String
        ' On a failed PIN check, FType, CNo, CCode and the party code keep their previous values.
        If SCard.PinVerify = False Then
            MsgBox("This is not a Valid Card", MsgBoxStyle.Information, "Illegal Operation")
            SCard.Disconnect()
        Else
            Try
            ' Chr(255) characters are stripped from every read, so only the stored characters
            ' remain.
            txtScard.Text = Replace(SCard.ReadData(16, 3), Chr(255), "")
            CardStr = Me.txtScard.Text
            ' The first field is read as a number and reduced by 15, then turned into a single
            ' character. That character becomes FType, and its code becomes SCard.Key. For
            ' example, "80" gives 65, so FType is "A" and the key is 65.
            CardStr = Chr(CInt(Val(Trim(CardStr)) - 15))
            SCard.Key = Asc(CardStr)
            FType = CardStr

            ' The card number is trimmed, then decrypted with the key set above.
            txtScard.Text = Replace(SCard.ReadData(24, 20), Chr(255), "")
            CNo = Trim(Me.txtScard.Text)
            txtScard.Text = SCard.DecryptData(Trim(CNo))
            CNo = Me.txtScard.Text
            ' The party code field goes through the same read, trim and decrypt steps as the card
            ' number.
            txtScard.Text = Replace(SCard.ReadData(50, 20), Chr(255), "")
            CCode = Me.txtScard.Text
            txtScard.Text = SCard.DecryptData(Trim(CCode))
            CCode = Me.txtScard.Text
            Catch
                SCard.Disconnect()
                Throw
            End Try
            ' The card is released after all three reads, when a read fails, and on the failure path above.
            SCard.Disconnect()

            Dim tmpStatus As String
            ' Logs in with the decrypted card number. Any reply other than "OK" is shown to the
            ' user and ends the application.
            tmpStatus = MyWs.Login(CNo, DsnName, UserName, Passw, CVersion)
            If tmpStatus <> "OK" Then
                MsgBox(tmpStatus)
                ' Application.Exit returns to this method, so the remaining line still runs before
                ' the message loops close.
                Application.Exit()
            End If
            ' The decrypted code read from the card becomes the bill's party code.
            txtPartyCode.Text = CCode
        End If
    End Sub

End Class
