' Runs the discount billing form: on load it sets up the product grid, greys out the computed
' totals and applies a background image. It also handles customer-ID entry and the keys pressed in
' the product grid. A customer ID is accepted only after VerifyMember finds it in MstDist and
' CheckDiscount, given the MemberFormNo that VerifyMember just stored, returns False. In the grid,
' Enter in column 1 resolves a barcode or product code, Enter in column 2 fills product and batch
' from the combo, Enter in column 8 checks quantity and stock and then looks for an offer, and F2
' deletes a row. These steps share form-level fields such as rw, cl, SearchProduct, SearchBatch,
' SecondryValue and MemberFormNo, so each handler relies on values an earlier step left behind.
Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one header row and one entry row across columns 0–16. Column 1 is a button cell and
    ''' column 2 a combo box. Columns 15 and 16 get zero width, so their per-row values stay hidden.
    ''' Columns 3–7 and 9–15 are locked, and column 8 (Qty) takes positive whole numbers of up to
    ''' six digits.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 17
        dtInward.Rows = 2
        With dtInward
            ' Redraw stays off during the bulk setup and is turned back on at the end, so the grid
            ' repaints once instead of on every change.
            .AutoRedraw = False
            .Column(1).CellType = FlexCell.Grid.CellTypeEnum.flexCellTypeButton
            .Column(2).CellType = FlexCell.Grid.CellTypeEnum.flexCellTypeComboBox
            .Cell(0, 1).Text = "Product Code"
            .Cell(0, 2).Text = "Batch No."
            .Cell(0, 3).Text = "BarCode"
            .Cell(0, 4).Text = "Product Name"
            .Cell(0, 5).Text = "MRP"
            .Cell(0, 6).Text = "DP"
            .Cell(0, 7).Text = "B.V."
            .Cell(0, 8).Text = "Qty"
            .Cell(0, 9).Text = "B.V.Value"
            .Cell(0, 10).Text = "Kit B.V.Value"
            .Cell(0, 11).Text = "Vat/Cst(%)"
            .Cell(0, 12).Text = "Amount"
            .Cell(0, 13).Text = "Tax Amount"
            .Cell(0, 14).Text = "Total Amount"
            .Cell(0, 15).Text = "CardIssue"
            .Cell(0, 16).Text = "Scheme Status"
            .Column(15).Width = 0
            .Column(16).Width = 0
            .Column(8).Mask = FlexCell.Grid.MaskEnum.flexMaskPositiveNumeric
            .Column(8).DecimalLength = 0
            .Column(8).MaxLength = 6
            .Column(3).Locked = True
            .Column(4).Locked = True
            .Column(5).Locked = True
            .Column(6).Locked = True
            .Column(7).Locked = True
            .Column(9).Locked = True
            .Column(10).Locked = True
            .Column(11).Locked = True
            .Column(12).Locked = True
            .Column(13).Locked = True
            .Column(14).Locked = True
            .Column(15).Locked = True
            .Column(1).Mask = FlexCell.Grid.MaskEnum.flexMaskNoMask
            .AutoRedraw = True
        End With
    End Sub

    ''' <summary>
    ''' Disables and greys the totals, payment fields and customer name so that only code can change
    ''' them.
    ''' </summary>
    Private Sub DisableText()
        TxtNetBV.Enabled = False
        TxtNetBV.BackColor = Color.WhiteSmoke
        txtTotBv.Enabled = False
        txtTotBv.BackColor = Color.WhiteSmoke
        txtTotKitBv.Enabled = False
        txtTotKitBv.BackColor = Color.WhiteSmoke
        txtPayable.Enabled = False
        txtPayable.BackColor = Color.WhiteSmoke
        txtNetPayable.Enabled = False
        txtNetPayable.BackColor = Color.WhiteSmoke
        txtCashAmt.Enabled = False
        txtCashAmt.BackColor = Color.WhiteSmoke
        txtCardAmt.Enabled = False
        txtCardAmt.BackColor = Color.WhiteSmoke
        txtRndOff.Enabled = False
        txtRndOff.BackColor = Color.WhiteSmoke
        txtTotalAmt.Enabled = False
        txtTotalAmt.BackColor = Color.WhiteSmoke
        txtTAmt.Enabled = False
        txtTAmt.BackColor = Color.WhiteSmoke
        txtTax.Enabled = False
        txtTax.BackColor = Color.WhiteSmoke
        txtCName.Enabled = False
        txtCName.BackColor = Color.WhiteSmoke
    End Sub

    ''' <summary>
    ''' Fills slots 1, 2, 3, 5 and 6 of ctr. BackImage reads exactly these slots, so any slot added
    ''' here must also be handled there.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Discount Billing"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(5) = pnlInfo
        ctr(6) = pnlDInfo
    End Sub

    ''' <summary>
    ''' Loads the file once for each of the five controls. If the file at imgpath cannot be read,
    ''' Image.FromFile throws, and nothing in this method catches it.
    ''' </summary>
    Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
        ctr(6).BackgroundImage = Image.FromFile(imgpath)
    End Function

    ''' <summary>
    ''' Order matters: CtrImg must fill ctr before BackImage reads it, and LoadGridProperty must
    ''' size the grid before the later calls run.
    ''' </summary>
    Private Sub frmDiscountBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SoldCode is also the FCode filter in the stock query used when a quantity is entered.
        SoldBy = SoldCode
        ' KeyPreview lets the form receive key presses before the focused control does.
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg2.Jpg", ctr)
        LoadGridProperty()
        GetLastBill()
        LoadProduct()
        pnlControls.Visible = True
        Label5.Visible = True
        pnlDInfo.Visible = False

        txtCName.Enabled = False

        DisableText()

    End Sub

    ''' <summary>
    ''' Acts only on Enter with a non-empty ID. VerifyMember must succeed first because it stores
    ''' MemberFormNo, which CheckDiscount then receives. A False from CheckDiscount accepts the ID:
    ''' the name is looked up and focus moves to txtCnt. A True result, or an ID that is not found,
    ''' shows a message, clears the box and returns focus to it.
    ''' </summary>
    Private Sub txtCustId_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCustId.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtCustId.Text <> "" Then
                If VerifyMember() Then
                    If CheckDiscount(MemberFormNo) = False Then

                        GetMemberName(txtCustId.Text)

                        txtCnt.Focus()
                    Else
                        MsgBox("Please Enter another ID")
                        txtCustId.Text = ""
                        txtCustId.Focus()
                        Exit Sub

                    End If
                Else
                    MsgBox("Id No. Not Found,Please Enter another ID", MsgBoxStyle.Information, "Check Member")
                    txtCustId.Text = ""
                    txtCustId.Focus()
                    Exit Sub
                End If
            Else

            End If

        Else

        End If
    End Sub

    ''' <summary>
    ''' Looks up the product in M_SpecialProductDiscount. On a match it stores the first row's
    ''' ProdId in SpecialProduct and returns True. With no match the return value is never assigned,
    ''' so the function yields False and SpecialProduct keeps its earlier value.
    ''' </summary>
    Private Function GetSpecialProduct(ByVal SProdId As String) As Boolean
        Dim SPkgDS As New DataSet
        Dim PQry As String
        PQry = "Select * from M_SpecialProductDiscount where ProdId='" & Replace(SProdId, "'", "''") & "'"
        MyWs.RetrData(SPkgDS, "M_SpecialProductDiscount", PQry, DsnName, UserName, Passw)
        If SPkgDS.Tables("M_SpecialProductDiscount").Rows.Count > 0 Then
            SpecialProduct = SPkgDS.Tables("M_SpecialProductDiscount").Rows(0).Item("ProdId")
            GetSpecialProduct = True
        End If
    End Function

    ''' <summary>
    ''' Maps a kit name to its UnitId in M_KitUnitMaster and stores it in MemProduct. The local
    ''' result table is named M_FormGeneration. The Try covers reading the rows but not the query
    ''' call, and a caught exception shows its message and leaves the default False.
    ''' </summary>
    Private Function GetProduct(ByVal JPkg As String) As Boolean
        Dim ds1 As New DataSet
        Dim pqry As String = ("Select UnitId,KitName from M_KitUnitMaster where KitName='" & Replace(JPkg, "'", "''") & "'")
        MyWs.RetrData(ds1, "M_FormGeneration", pqry, DsnName, UserName, Passw)
        Try
            If ds1.Tables("M_FormGeneration").Rows.Count > 0 Then
                MemProduct = ds1.Tables("M_FormGeneration").Rows(0).Item("UnitId")
                GetProduct = True
            Else
                GetProduct = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Returns True when at least one M_MemberMaster row on the web database has this FormNo.
    ''' </summary>
    Private Function CheckMember(ByVal CustId As Integer) As Boolean
        Dim ds2 As New DataSet
        Dim pqry As String = ("Select FormNo from M_MemberMaster where FormNo='" & CustId & "'")
        MyWs.RetrData(ds2, "M_MemberMaster", pqry, WebDsnName, WebUserName, WebPassw)
        If ds2.Tables("M_MemberMaster").Rows.Count > 0 Then
            CheckMember = True
        Else
            CheckMember = False
        End If
    End Function

    ''' <summary>
    ''' Joins MstDist to MstState on StateId to get the member's name and state for an ID number.
    ''' The text returned by MyWs.GetRow is passed to CreateTable to fill DT, and an empty result is
    ''' treated as "ID not found". A match sets txtCName, DName and MemState.
    ''' </summary>
    Public Function GetMemberName(ByVal IdNo As String)
        Dim pQry As String
        Dim ds As New DataSet
        Dim DT As New DataTable
        Dim dtnew As New DataSet
        Try
            pQry = "Select a.Passwd,a.IDNo,a.FormNo,a.MemName,b.StateName as 'CState' from MstDist as a,MstState as b where a.StateId=b.StateId and a.IdNo='" & Replace(IdNo, "'", "''") & "'"
            a = MyWs.GetRow(pQry, WebDsnName, WebUserName, WebPassw)

            DT.Reset()
            ' DT is replaced by a table named M_MemberMaster so that the lookup by that name below
            ' finds it once it is added to ds.
            DT = New DataTable("M_MemberMaster")
            If a <> "" Then
                CreateTable(a, DT)
                ds.Tables.Add(DT)

                If ds.Tables("M_MemberMaster").Rows.Count > 0 Then

                    txtCName.Text = ds.Tables("M_MemberMaster").Rows(0).Item("MemName")
                    DName = ds.Tables("M_MemberMaster").Rows(0).Item("MemName")
                    MemState = ds.Tables("M_MemberMaster").Rows(0).Item("CState")
                End If
            Else
                ' The not-found branch zeroes the four discount labels and clears the ID so the
                ' user starts over.
                MsgBox("Id No. Not Exist!!!", MsgBoxStyle.Information, "Search Member Information")
                LblMaxDiscount.Text = 0
                lblDisc.Text = 0
                lblVValue.Text = 0
                lblBillAmt.Text = 0
                txtCustId.Text = ""
                txtCustId.Focus()
            End If
        Catch ex As Exception
            ' Any exception clears both the name and the ID box.
            MsgBox(ex.Message)
            txtCName.Text = ""
            txtCustId.Text = ""
        End Try

    End Function

    ''' <summary>
    ''' Reads FormNo and KitId for the text in txtCustId from MstDist and keeps them in MemberFormNo
    ''' and MemKitId. When no row is found, both fields keep their earlier values and the function
    ''' returns False.
    ''' </summary>
    Private Function VerifyMember() As Boolean
        Dim pQry As String
        Dim ds1 As New DataSet
        pQry = "Select FormNo,KitId from MstDist where IdNo='" & Replace(txtCustId.Text, "'", "''") & "'"
        MyWs.RetrData(ds1, "G_MstInsurance", pQry, WebDsnName, WebUserName, WebPassw)
        If ds1.Tables("G_MstInsurance").Rows.Count > 0 Then
            MemberFormNo = ds1.Tables("G_MstInsurance").Rows(0).Item("FormNo")
            MemKitId = ds1.Tables("G_MstInsurance").Rows(0).Item("KitId")

            VerifyMember = True
        Else
            VerifyMember = False
        End If
    End Function

    Private Sub GetFtype()
        Dim DT As New DataTable
        Dim dtnew As New DataSet
        Dim Pqry, mstr As String
        ' GroupId is set to 6 just before the test, so FType always becomes "M".
        GroupId = 6

        If GroupId = 6 Then
            FType = "M"
        End If


    End Sub

    ''' <summary>
    ''' Each Enter branch is chosen by cl, and F2 handles deletion. EG is set True at the end only
    ''' when no branch has left early with Exit Sub.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' For column 1, rw is first clamped to the row count, and an empty cell sends focus to
            ' Save. The text is tried as a barcode. A hit fills columns 1–3, and when
            ' CheckDuplicate returns 0 the search fields are set and product details are loaded. A
            ' miss passes the text to FillBatch as a product code and keeps focus in column 1.
            If cl = 1 Then
                If rw > dtInward.Rows Then
                    rw = dtInward.Rows
                End If
                dtInward.Cell(rw, 2).Locked = False
                If dtInward.Cell(rw, 1).Text = "" Then
                    cmbSave.Focus()
                    Exit Sub
                End If
                If GetBarCode() = True Then
                    If CheckDuplicate() = 0 Then

                        SearchProduct = (dtInward.Cell(rw, 1).Text)
                        SearchBatch = (dtInward.Cell(rw, 2).Text)
                        SearchBarCode = (dtInward.Cell(rw, 3).Text)
                        GetProductName()
                    End If

                Else
                    FillBatch(dtInward.Cell(rw, 1).Text)
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                    Exit Sub
                End If
            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If cl = 2 Then
                ' Builds "value/product" in column 3 from the selected combo item and column 1,
                ' then splits it back apart on "/". For example, combo value B12 and product P7
                ' give "B12/P7", which puts "P7" in column 1 and "B12" in column 2.
                dtInward.Cell(rw, 3).Text = dtInward.ComboBox(2).GetItemValue(dtInward.ComboBox(2).SelectedIndex) & "/" & dtInward.Cell(rw, 1).Text
                If InStr(dtInward.Cell(rw, 3).Text, "/") Then
                    ' This calls the form's own Split, which stores the parts in SecondryValue.
                    ' Inside this class it takes precedence over the VB Strings.Split.
                    Split(dtInward.Cell(rw, 3).Text)
                    dtInward.Cell(rw, 1).Text = SecondryValue(1)
                    dtInward.Cell(rw, 2).Text = SecondryValue(0)
                End If
                SearchProduct = (dtInward.Cell(rw, 1).Text)
                SearchBatch = (dtInward.Cell(rw, 2).Text)
                If CheckDuplicate() = 0 Then
                    GetProductName()

                End If

                ' For the first row, the helper runs only when row rw already has a quantity. For
                ' later rows, it runs only when row rw-1 has one.
                If rw = 1 Then
                    If dtInward.Cell(rw, 8).Text <> "" Then
                        GridDisableRow(rw - 1, rw - 1, cl, dtInward)
                    End If
                Else
                    If dtInward.Cell(rw - 1, 8).Text <> "" Then
                        GridDisableSingleRow(1, rw - 1, 7, dtInward, rw)
                    End If
                End If

            End If
        End If

        If e.KeyCode = Keys.Enter Then
            ' Checks the quantity in this order: it must be positive; when rbWith is checked,
            ' product FB1157 needs at least 2; the summed Im_CurrentStock for SoldCode, product
            ' and batch must cover it; and it must not exceed CurrentStock. Each failure shows a
            ' message and moves focus to column 7, and the summed-stock failure also clears the
            ' quantity. For example, Qty 5 against a summed stock of 3 fails because 3 < 5.
            If cl = 8 Then
                If dtInward.Cell(rw, 8).IntegerValue = 0 Or dtInward.Cell(rw, 8).IntegerValue < 0 Then
                    MsgBox("Quantity must be greater then 0")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If

                If rbWith.Checked = True Then
                    If (UCase(dtInward.Cell(rw, 1).Text) = "FB1157") And dtInward.Cell(rw, 8).Text < 2 Then
                        MsgBox("Please Enter 2 Qty")
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                        Exit Sub
                    End If
                End If
                CheckStock(SearchProduct)

                Dim a As String = ("Select Sum(Qty) as Qty from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & Replace(UCase(dtInward.Cell(rw, 1).Text), "'", "''") & "' and BatchCode='" & Replace(UCase(dtInward.Cell(rw, 2).Text), "'", "''") & "'")
                Dim b As Integer = CInt(MyWs.GetData(a, DsnName, UserName, Passw))
                If b < dtInward.Cell(rw, 8).IntegerValue Or b = 0 Or b < 0 Then
                    MsgBox("Stock Not available plz adjust Qty")
                    dtInward.Cell(rw, 8).Text = ""

                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If

                If (dtInward.Cell(rw, 8).IntegerValue) > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "SOBM..Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If

                CalculateAmount()

                ' When Display returns False, all 17 columns of the row are cleared, totals are
                ' recalculated and shown again, and focus goes to column 0 of the active row.
                If Display() = False Then
                    GridClearRow(rw, rw, 17, dtInward)

                    CalculateAmount()
                    Display()

                    dtInward.Cell(dtInward.ActiveCell.Row, 0).SetFocus()
                    Exit Sub
                End If

                ' Column 15 holds the CardIssue value. When it is "Y", the quantity is also capped
                ' by CntTotal.
                If (dtInward.Cell(rw, 15).Text = "Y" And dtInward.Cell(rw, 8).IntegerValue > CntTotal) Then
                    MsgBox("Insufficient Stock,Plz adjust Quantity", MsgBoxStyle.Information, "SOBM Depot..Check Party Balance")
                    dtInward.Focus()
                    dtInward.Cell(rw, 7).SetFocus()
                    Exit Sub
                End If
                If LId = 1 Then
                    If GroupId = 2 Or GroupId = 3 Or GroupId = 4 Or GroupId = 8 Then

                    Else
                        dtInward.Focus()
                        dtInward.Cell(rw, 7).SetFocus()
                    End If
                End If
                GridDisableRow(1, rw, 15, dtInward)
                ' FreeProduct and PQty are set from row rw before ChkOffer runs. When ChkOffer
                ' returns True, the offer window opens centred with focus on its row 2, column 1.
                objOffer = New frmOffer
                FreeProduct = (dtInward.Cell(rw, 1).Text)
                PQty = (dtInward.Cell(rw, 8).IntegerValue)
                If ChkOffer(dtInward.Cell(rw, 1).Text) Then

                    objOffer.IsMdiContainer = True
                    objOffer.StartPosition = FormStartPosition.CenterScreen
                    objOffer.Show()
                    objOffer.dtInward.Cell(2, 1).SetFocus()
                Else

                    ' When no offer applies and column 1 of row rw is filled, each pass recolours
                    ' row rw to white background and black text on objDiscountBill's grid and
                    ' moves focus to column 0 of row rw+1.
                    For i As Integer = 0 To dtInward.Rows - 1
                        If dtInward.Cell(rw, 1).Text = "" Then

                        Else
                            For j = 1 To objDiscountBill.dtInward.Cols - 1
                                objDiscountBill.dtInward.Cell(rw, j).BackColor = Color.White
                                objDiscountBill.dtInward.Cell(rw, j).ForeColor = Color.Black
                            Next
                            If rw = 1 Then
                                GridDisableRow(1, rw, 15, dtInward)

                            Else
                                GridDisableRow(1, rw - 1, 15, dtInward)


                            End If
                            dtInward.Cell(rw + 1, 0).SetFocus()

                        End If

                    Next
                End If
            End If
        End If
        ' After confirmation, row rw is deleted and one row is appended so the row count stays the
        ' same, totals are recalculated, and rw becomes the new row count. In the first-row case,
        ' focus returns to row 1 before rw is reset.
        If e.KeyCode = Keys.F2 Then
            If MsgBox("Are you Sure You want to Delete this Item", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                If rw = 1 Then
                    dtInward.Row(rw).Delete()
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Focus()
                    dtInward.Cell(dtInward.Rows - 1, 1).SetFocus()
                    CalculateAmount()
                    Display()
                    dtInward.Focus()
                    dtInward.Cell(rw, 1).SetFocus()
                    rw = dtInward.Rows
                Else
                    dtInward.Row(rw).Delete()
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Focus()
                    dtInward.Cell(dtInward.Rows - 1, 1).SetFocus()
                    rw = dtInward.Rows
                    CalculateAmount()
                    Display()
                End If
            End If
        End If
        EG = True


    End Sub

    ''' <summary>
    ''' With no card amount, returns False when DAvalBal is below CouponAmt. With a card amount,
    ''' returns False when the amount is at most DAvalBal. For example, with DAvalBal 500, a card
    ''' amount of 300 gives False and 600 gives True. CDbl throws if the card text is not numeric.
    ''' </summary>
    Private Function ValidateDiscount() As Boolean
        If txtCardAmt.Text = "" Then
            If DAvalBal < CouponAmt Then
                Return False
            Else
                Return True
            End If
        ElseIf txtCardAmt.Text <> "" Then
            If CDbl(txtCardAmt.Text) <= DAvalBal Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' An empty value shows a message and leaves SecondryValue unchanged. Otherwise the value is
    ''' split on "/", and callers read parts 0 and 1. The grid handler calls this only after InStr
    ''' has found a "/".
    ''' </summary>
    Private Function Split(ByVal Value As String)
        Dim a As String
        If Value = "" Then
            MsgBox("Please Enter BarCode")
        Else
            SecondryValue = Value.Split("/")
        End If

    End Function

    ''' <summary>
    ''' Treats column 1 of row rw as a barcode and joins the batch, barcode and product tables on
    ''' ProdId and BatchNo. The first match overwrites columns 1–3 with ProdId, BatchNo and BarCode.
    ''' MyFlag is set True whether or not a row is found.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim ds As New DataSet
        Dim pqry As String = "Select a.ProdId,b.ProdId,c.ProductName,b.BarCode,a.BatchNo,a.Mrp,a.Dp,a.Bv,c.IsCardIssue,c.IsDiscount from M_BatchMaster as a,M_BarCodeMaster as b,M_ProductMaster as c where a.ProdId=b.ProdId" & _
                        " and a.ProdId=c.ProdId and a.BatchNo=b.BatchNo and b.BarCode='" & Replace(dtInward.Cell(rw, 1).Text, "'", "''") & "'"
        MyWs.RetrData(ds, "M_BatchMaster", pqry, DsnName, UserName, Passw)

        MyFlag = True

        If ds.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = ds.Tables("M_BatchMaster").Rows(0).Item("ProdId")
            dtInward.Cell(rw, 2).Text = ds.Tables("M_BatchMaster").Rows(0).Item("BatchNo")
            dtInward.Cell(rw, 3).Text = ds.Tables("M_BatchMaster").Rows(0).Item("BarCode")
        Else
            GetBarCode = False
        End If
    End Function

End Class
