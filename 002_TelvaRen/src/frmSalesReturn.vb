''' <summary>
''' Records goods a party returns against its stock, entered row by row in the dtInward grid and
''' saved as one SQL batch. In column 1 the user enters a barcode, or a product code plus a batch
''' picked from the column 3 combo; KeyDown resolves that to product and batch, then GetProductName
''' runs CheckStock, LoadTax and a price lookup. Pressing Enter on a quantity runs CalculateAmount
''' and Display and checks the quantity against CurrentStock. The rw and cl fields hold the active
''' grid cell: grid events set them, and nearly every method reads or writes the row through them.
''' SaveRecord must call GetFtype and GenerateReturnNo before it builds the insert batch, because
''' FType and SrNo go into every inserted row.
''' </summary>
Public Class frmSalesReturn
    Dim j As Integer
    Dim LGroup() As String
    Dim LPuc() As String
    Dim DisplayFld(5) As String
    Dim ModeModify As Boolean
    ''' <summary>
    ''' Active grid row and column. RowColChange and GotFocus update them, and SaveRecord reuses rw
    ''' as its loop variable, so after a save it points past the last row.
    ''' </summary>
    Dim rw, cl As Integer
    Dim PrimaryValue As String
    ''' <summary>
    ''' Parts of a slash-separated cell value, filled by Split: index 0 holds the text before the
    ''' first slash and index 1 the text after it.
    ''' </summary>
    Dim SecondryValue() As String
    Dim CatId As Integer
    Dim CardIssue As String
    ''' <summary>
    ''' Running sums of the Amount and Tax Amount columns, rebuilt from zero on each Display call.
    ''' </summary>
    Dim Tot, TotTax As Double
    Dim Bv, KitBv As Double
    ''Kit Cal
    Dim Bal As Double
    Dim SubProdId, SubBatchNo As String
    Dim SubQty As Integer
    Dim ParentQty As Integer
    Dim FinalQty As Integer
    Dim Offer As String
    Dim Rws, Cls As Integer
    Dim CntSeries As String
    Dim Initial As Integer
    Dim CntFormNo As Integer
    Dim SF As Char
    ''' <summary>
    ''' Set by GetFtype from modCon.LId and written into both the detail and the header inserts.
    ''' </summary>
    Dim FType As String
    Dim GroupId As Integer
    Dim SupplierId As Integer
    ''' <summary>
    ''' Next return serial for the party, set by GenerateReturnNo and used in every insert
    ''' SaveRecord builds.
    ''' </summary>
    Dim BillNo, SrNo As String
    Dim DTR As DataRow
    ''' <summary>
    ''' Set by LoadTax to "Stock Return", "CST" or "VAT", depending on which branch chose the tax.
    ''' </summary>
    Dim TaxType As String
    Dim CntTotal As Integer
    Dim ModDuplicate As Boolean
    ''' <summary>
    ''' Summed stock quantity for the row's product and batch, reloaded by each CheckStock call and
    ''' compared with the return quantity in dtInward_KeyDown.
    ''' </summary>
    Dim PurchaseQty, SaleQty, CurrentStock As Integer
    Dim SearchProduct, SearchBatch As String
    Dim SearchBarCode As String

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'to set images for controls and forms
    Private Sub CtrImg()
        Me.lblHeader.Text = "Sales Return"

        ' Fills slots 1 to 5 of ctr for BackImage, so this must run before BackImage in the Load
        ' handler.
        ctr(1) = Me.pnlControls
        ctr(2) = Me.pnlBorder
        ctr(3) = Me
        ctr(4) = Me.pnlAmount
        ctr(5) = Me.pnlButton

    End Sub
    ''' <summary>
    ''' Loads the image file separately for each of the five ctr slots. Image.FromFile throws if the
    ''' path does not exist, and the Load handler does not catch that.
    ''' </summary>
    Public Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Image.FromFile(imgpath)
        ctr(4).BackgroundImage = Image.FromFile(imgpath)
        ctr(5).BackgroundImage = Image.FromFile(imgpath)
    End Function
    Private Sub LoadGridProperty()
        ' Column 0 is the row header and columns 1 to 11 hold data. Two rows give header row 0 and
        ' one entry row 1.
        dtInward.Cols = 12
        dtInward.Rows = 2
        dtInward.Cell(0, 1).Text = "BarCode"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "MRP"
        dtInward.Cell(0, 6).Text = "Rate"
        dtInward.Cell(0, 7).Text = "Return Qty"
        dtInward.Cell(0, 8).Text = "Vat/Cst(%)"
        dtInward.Cell(0, 9).Text = "Amount"
        dtInward.Cell(0, 10).Text = "Tax Amount"

        dtInward.Cell(0, 11).Text = "Total Amount"

        ' The batch combo is filled per product by FillBatch and read in dtInward_KeyDown when
        ' Enter is pressed in column 3.
        dtInward.Column(3).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
        ' The Integer mask keeps Return Qty whole, which matches the IntegerValue reads in the
        ' quantity check and in SaveRecord.
        dtInward.Column(7).Mask = FlexCell.Grid.MaskEnum.Integer
    End Sub
    ''' <summary>
    ''' Splits a "batch/product" value into the row's cells: "BT7/P100" puts "P100" in column 2 and
    ''' "BT7" in column 3. Index 1 is read without a check, so callers make sure a slash is present
    ''' first.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        ' An empty value shows a prompt and leaves the row and SecondryValue unchanged.
        If Value = "" Then
            MsgBox("Please Enter BarCode")
            Exit Function
        End If

        SecondryValue = Value.Split("/")
        dtInward.Cell(rw, 2).Text = SecondryValue(1)
        dtInward.Cell(rw, 3).Text = SecondryValue(0)
    End Function
    Private Function CheckDuplicate() As Boolean
        Dim j As Integer
        Dim ProdCode, BatchNo As String

        If cl = 1 Or cl = 3 Then
            ProdCode = UCase(Trim(dtInward.Cell(rw, 2).Text))
            BatchNo = UCase(Trim(dtInward.Cell(rw, 3).Text))

            ' Both key cells must be filled; a partly entered row is never reported as a
            ' duplicate.
            If ProdCode <> "" And BatchNo <> "" Then
                ' Compares product and batch, ignoring case, only against rows above the current
                ' one. On a match it clears the row's entry cells and returns True. Nothing is
                ' checked unless the active column is 1 or 3.
                For j = 1 To rw - 1
                    If UCase(dtInward.Cell(j, 2).Text) = ProdCode And UCase(dtInward.Cell(j, 3).Text) = BatchNo Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' with '" & dtInward.Cell(rw, 3).Text & "' Batch No. exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        With dtInward
                            .Cell(rw, 1).Text = ""
                            .Cell(rw, 2).Text = ""
                            .Cell(rw, 3).Text = ""
                            .Cell(rw, 4).Text = ""
                            .Cell(rw, 5).Text = ""
                            .Cell(rw, 6).Text = ""
                            .Cell(rw, 7).Text = ""
                            .Cell(rw, 8).Text = ""
                            .Cell(rw, 9).Text = ""
                            .Cell(rw, 10).Text = ""

                        End With
                        dtInward.Focus()
                        ' Focus goes one column left of the cell that triggered the check: column
                        ' 0 when called from column 1, column 2 when called from column 3.
                        dtInward.Cell(rw, cl - 1).SetFocus()
                        Exit Function
                    End If
                Next
                For j = dtInward.Rows + 1 To dtInward.Rows - 1
                    If UCase(dtInward.Cell(j, 2).Text) = ProdCode Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next
            End If
        End If

    End Function
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col

        ' Row 0 and column 0 means no cell has been active yet, so focus goes to the first data
        ' cell instead of the header corner.
        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub
    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        ' Checks the row held in rw, not the event arguments, and deletes it when its barcode cell
        ' is empty. This removes the blank row added after each quantity when the user leaves it
        ' unused.
        If dtInward.Cell(rw, 1).Text = "" Then

            dtInward.Row(rw).Delete()
        End If
    End Sub
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Sets the row's tax percent in column 8 and returns whether a rate was found. Group 1
    ''' (modCon.LId) gets TaxType "Stock Return". Otherwise the party's state, found through its
    ''' city and district, is compared with SoldStateCode: a different state reads CstTax and the
    ''' same state reads VatTax, each from M_TaxMaster for the column 2 product.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim LedgerSync As New DataTable
        Dim Ds As New DataSet
        Dim ProductSync As New DataTable
        Dim ds1 As New DataSet
        Dim sSql As String

        GroupId = modCon.LId
        sSql = " Select a.PartyCode,a.PartyName,b.CityCode,b.CityName,c.DistrictCode,c.DistrictName,d.StateCode,d.StateName"
        sSql = sSql & " from M_LedgerMaster as a,M_CityStateMaster as b,M_DistrictMaster as c,M_StateDivMaster as d"
        sSql = sSql & " where b.DistrictCode=c.DistrictCode And c.StateCode = d.StateCode "
        sSql = sSql & " And a.CityCode=b.CityCode and a.PartyCode='" & SqlText(txtPartyCode.Text) & "' "
        ' Rows(0) of this result is read in both non-group-1 branches, so a party code with no
        ' city, district and state chain raises an exception there.
        modCon.MyWs.RetrData(Ds, "M_LedgerMaster", sSql, DsnName, UserName, Passw)

        If GroupId = 1 Then
            dtInward.Cell(rw, 8).Text = 0
            LoadTax = True
            TaxType = "Stock Return"
        Else

            ' The comparison uses the party's StateCode, but both tax queries filter M_TaxMaster
            ' by SoldStateCode.
            If Ds.Tables("M_LedgerMaster").Rows(0).Item("StateCode") <> SoldStateCode Then
                sSql = "Select a.ProdCode,a.ProdName,a.CStTax from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and  b.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'  "
                modCon.MyWs.RetrData(ds1, "M_TaxMaster", sSql, DsnName, UserName, Passw)
                If ds1.Tables("M_TaxMaster").Rows.Count > 0 Then
                    ProdTax = ds1.Tables("M_TaxMaster").Rows(0).Item("CstTax")
                    TaxType = "CST"
                    LoadTax = True
                Else
                    ' Returns False and moves focus to column 0, so GetProductName stops before it
                    ' fills any price.
                    MsgBox("Product Tax Not Registered")
                    LoadTax = False
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                End If
            Else
                ds1.Reset()
                If Ds.Tables("M_LedgerMaster").Rows(0).Item("StateCode") = SoldStateCode Then
                    sSql = "Select a.ProdCode,a.ProdName,a.VatTax from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and  b.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'"
                    modCon.MyWs.RetrData(ds1, "M_TaxMaster", sSql, DsnName, UserName, Passw)
                    If ds1.Tables("M_TaxMaster").Rows.Count > 0 Then
                        ProdTax = ds1.Tables("M_TaxMaster").Rows(0).Item("VatTax")
                        TaxType = "VAT"
                        LoadTax = True
                    Else
                        MsgBox("Product Tax Not Registered")
                        LoadTax = False
                        dtInward.Focus()
                        dtInward.Cell(rw, 0).SetFocus()
                    End If
                End If
            End If
        End If
        ' Column 8 receives ProdTax after every branch. For groups other than 1, GetProductName
        ' uses the same ProdTax to strip tax out of the rate, so the rate and column 8 use one
        ' percentage.
        dtInward.Cell(rw, 8).Text = ProdTax

    End Function
    ''' <summary>
    ''' For products flagged IsCardIssue "Y", counts M_FormGeneration rows for SoldCode and the
    ''' product that have ActiveStatus 'N'. It returns True when the row's column 8 integer value is
    ''' at most that count, and also sets CntTotal to the count. Products with any other flag return
    ''' True without a second query.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim CardIssue As Char
        Dim Ds As New DataSet
        Dim sSql As String
        Dim ProdSync As New DataTable


        sSql = "Select IsCardIssue from M_ProductMaster where ProdId='" & SqlText(ProdCode) & "'"
        modCon.MyWs.RetrData(Ds, "M_ProductMaster", sSql, DsnName, UserName, Passw)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            CardIssue = Ds.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
        End If

        If CardIssue = "Y" Then
            ' The LastModified filter depends on modCon.LId: empty for 1, 'Y' for 2 and 4, and
            ' none for 3 and 7. Other LId values keep the product query text in sSql.
            If modCon.LId = 1 Then
                sSql = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"

            ElseIf modCon.LId = 2 Then
                sSql = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"

            ElseIf modCon.LId = 3 Or modCon.LId = 7 Then
                sSql = "Select FormNo from M_FormGeneration where  FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"

            ElseIf modCon.LId = 4 Then
                sSql = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            End If

            Ds.Reset()
            Ds = New DataSet
            modCon.MyWs.RetrData(Ds, "M_FormGeneration", sSql, DsnName, UserName, Passw)
            Try

            Catch ex As Exception

            End Try

            ' No matching forms leaves the result at its default False, with no message. Example:
            ' 3 forms and a cell value of 2 gives True and CntTotal 3.
            If Ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 8).IntegerValue <= Ds.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    CntTotal = Ds.Tables("M_FormGeneration").Rows.Count
                Else
                    CheckCardStock = False
                    MsgBox("Card Not Available", MsgBoxStyle.Information, "Check Card Stock")
                End If
            End If
        Else
            CheckCardStock = True
        End If

    End Function
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim Ds As New DataSet
        Dim sSql As String
        Dim StockSync As New DataTable
        ' Sums every Im_CurrentStock movement for SoldCode, the product and the column 3 batch.
        ' SaveRecord inserts negative quantities, so each saved return lowers this sum.
        sSql = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & SoldCode & "' and ProdId='" & SqlText(ProductCode) & "' and BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' Group By ProdId,BatchCode"
        modCon.MyWs.RetrData(Ds, "Im_CurrentStock", sSql, DsnName, UserName, Passw)

        ' Any matching row counts as found, even when the sum is zero or negative. Example:
        ' movements +10 and -3 give CurrentStock 7, so a return of 8 is later refused in
        ' dtInward_KeyDown.
        If Ds.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = Ds.Tables("Im_CurrentStock").Rows(0).Item("CurrentStock")
            CheckStock = True
            modCon.GridEnable(2, 15, dtInward)
        Else
            ' No movement rows at all means the product and batch have no stock record, so focus
            ' goes back to column 0.
            MsgBox("Plz Check Stock", MsgBoxStyle.Information, "GOODS RETURN")
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            CheckStock = False
        End If
    End Function
    ''' <summary>
    ''' Handles a bare product code typed in column 1 by giving it the fixed batch shown below. It
    ''' then follows the same path as GetProductName, stock then tax then price, but looks the
    ''' product up without a batch filter and refuses card-issue products.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim DpCal As Double
        Dim DpCal1 As Double
        Dim Comm As Double


        Dim ProductSync As New DataTable
        Dim BatchSync As New DataTable

        Dim Dst As New DataSet
        Dim sSql As String
        Dim DsComm As New DataSet
        Dim sSql1 As String
        ' A 6-character prefix plus slash is added, so Mid from character 7 returns exactly the
        ' original text: "P100" becomes "B1001/P100" and column 2 gets "P100".
        dtInward.Cell(rw, 1).Text = "B1001/" & dtInward.Cell(rw, 1).Text
        dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 7)
        dtInward.Cell(rw, 3).Text = "B1001"

        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() Then

                sSql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' "
                modCon.MyWs.RetrData(Dst, "M_ProductMaster", sSql, DsnName, UserName, Passw)
                If Dst.Tables("M_ProductMaster").Rows.Count > 0 Then CardIssue = Dst.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")

                ' With no product and batch row, the three key cells are cleared so the row can be
                ' entered again.
                If Dst.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First")
                    GetProductNameWithout = False
                    dtInward.Cell(rw, 1).Text = ""
                    dtInward.Cell(rw, 2).Text = ""
                    dtInward.Cell(rw, 3).Text = ""
                    dtInward.Cell(rw, 0).SetFocus()

                    Exit Function
                ElseIf CardIssue = "Y" Then
                    MsgBox("Kit Product Not Applicable")
                    GetProductNameWithout = False
                    dtInward.Focus()
                    dtInward.Cell(rw, 0).SetFocus()
                    Exit Function
                Else

                    GetProductNameWithout = True

                    If Dst.Tables("M_ProductMaster").Rows.Count > 0 Then
                        dtInward.Cell(rw, 4).Text = Dst.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                        dtInward.Cell(rw, 5).Text = Dst.Tables("M_ProductMaster").Rows(0).Item("MRP")
                        DpCal = Dst.Tables("M_ProductMaster").Rows(0).Item("DP")
                        CatId = Dst.Tables("M_ProductMaster").Rows(0).Item("CatId")
                        CardIssue = Dst.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                        ' Columns 1 and 7, barcode and quantity, stay editable. Column 7 is locked
                        ' in neither method, so GetProductName leaves it open too.
                        With dtInward
                            .Column(2).Locked = True
                            .Column(3).Locked = True
                            .Column(4).Locked = True
                            .Column(5).Locked = True
                            .Column(6).Locked = True
                            .Column(8).Locked = True
                            .Column(9).Locked = True
                            .Column(10).Locked = True
                            .Column(11).Locked = True

                        End With
                    End If

                    sSql1 = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & modCon.LId & "'"
                    modCon.MyWs.RetrData(DsComm, "M_PartyDiscount", sSql1, DsnName, UserName, Passw)
                    GroupId = modCon.LId
                    ' Reads Rows(0), so the current group must have a row in M_PartyDiscount. The
                    ' pricing that follows is the same as in GetProductName.
                    Comm = DsComm.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    If GroupId = 1 Then
                        DpCal1 = DpCal / 2
                        DpCal = DpCal - DpCal1
                    Else
                        DpCal1 = (DpCal * Comm) / 100
                        DpCal = DpCal - DpCal1
                        DpCal = (DpCal / (100 + ProdTax)) * 100
                    End If
                    dtInward.Cell(rw, 6).Text = Format(DpCal, ".00")
                    dtInward.Cell(rw, 6).SetFocus()

                End If
                Exit Function
            Else
                SF = "N"

                ' LoadTax failed, so the key cells are cleared and the user starts the row again.
                dtInward.Cell(rw, 1).Text = ""
                dtInward.Cell(rw, 2).Text = ""
                dtInward.Cell(rw, 3).Text = ""

                Exit Function
            End If
        Else
            dtInward.AutoRedraw = False
            MsgBox("Stock Not Available for Product " & UCase(dtInward.Cell(rw, 2).Text))
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            dtInward.AutoRedraw = True
            Exit Function
        End If

    End Function
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        Dim ProdCode As String
        ' Enter in column 1 first treats the text as a barcode. On a match, columns 1 to 3 are
        ' filled and the row is priced unless it duplicates an earlier one. With no match, the
        ' text is used as a product code to fill the batch combo, and focus moves on so a batch
        ' can be chosen.
        If e.KeyCode = Keys.Enter AndAlso cl = 1 Then
            If GetBarCode() = True Then
                If CheckDuplicate() = False Then
                    SearchProduct = dtInward.Cell(rw, 1).Text
                    SearchBatch = dtInward.Cell(rw, 3).Text
                    GetProductName()
                End If
            Else
                FillBatch((dtInward.Cell(rw, 1).Text))
                dtInward.Focus()
                dtInward.Cell(rw, 2).SetFocus()
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If cl = 3 Then
                ' Builds "batch/text" from the combo selection and column 1. After Split and the
                ' next two lines, combo "BT7" with "P100" in column 1 leaves "BT7" in column 1,
                ' "P100" in column 2 and "BT7" in column 3.
                dtInward.Cell(rw, 1).Text = dtInward.ComboBox(3).GetItemValue(dtInward.ComboBox(3).SelectedIndex) & "/" & dtInward.Cell(rw, 1).Text
                ' InStr returns the slash position, and any nonzero position counts as True. The
                ' slash added just above guarantees a match.
                If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    Split(dtInward.Cell(rw, 1).Text)
                    dtInward.Cell(rw, 1).Text = SecondryValue(0)
                    dtInward.Cell(rw, 2).Text = SecondryValue(1)
                End If

                SearchProduct = dtInward.Cell(rw, 1).Text
                SearchBatch = dtInward.Cell(rw, 2).Text
                If CheckDuplicate() = False Then
                    GetProductName()

                End If
            End If

            If cl = 7 Then
                ' Zero or negative quantities are refused before any amount is computed.
                If dtInward.Cell(rw, 7).IntegerValue = 0 Or dtInward.Cell(rw, 7).IntegerValue < 0 Then
                    MsgBox("Return Quantity must be greater then 0")
                    dtInward.Focus()
                    dtInward.Cell(rw, 6).SetFocus()
                    Exit Sub
                Else
                    ' Amounts and totals are computed before the stock check below. A quantity
                    ' later refused for exceeding stock keeps its computed amounts until it is
                    ' changed.
                    CalculateAmount()
                    Display()
                End If
                ' CurrentStock is reloaded by CheckStock for this row's product and batch.
                If CheckStock(dtInward.Cell(rw, 2).Text) = False Then Exit Sub
                If dtInward.Cell(rw, 7).IntegerValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 6).SetFocus()
                    Exit Sub
                End If
                ' A fresh row is added only after a quantity passes both checks. It is deleted by
                ' dtInward_LeaveRow or skipped by SaveRecord if left without a barcode.
                dtInward.Rows = dtInward.Rows + 1
                dtInward.Cell(rw + 1, 0).SetFocus()

            End If

        End If
    End Sub

    ''' <summary>
    ''' Finds product and batch for the column 1 barcode by joining batch, barcode and product
    ''' masters. With several matches the first row is used; with none, the cells are left as typed
    ''' and False is returned.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim Sds As New DataSet
        Dim sSql As String

        sSql = "Select a.ProdId,b.ProdId,c.ProductName,b.BarCode,a.BatchNo,a.Mrp,a.Dp,a.Bv,c.IsCardIssue,c.IsDiscount from M_BatchMaster as a,M_BarCodeMaster as b,M_ProductMaster as c where a.ProdId=b.ProdId and a.ProdId=c.ProdId and a.BatchNo=b.BatchNo and b.BarCode='" & SqlText(dtInward.Cell(rw, 1).Text) & "'"
        modCon.MyWs.RetrData(Sds, "M_BatchMaster", sSql, DsnName, UserName, Passw)

        If Sds.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 1).Text = Sds.Tables("M_BatchMaster").Rows(0).Item("BarCode")
            dtInward.Cell(rw, 2).Text = Sds.Tables("M_BatchMaster").Rows(0).Item("ProdId")
            dtInward.Cell(rw, 3).Text = Sds.Tables("M_BatchMaster").Rows(0).Item("BatchNo")
        Else
            GetBarCode = False
            Exit Function
        End If
    End Function
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim Ds As New DataSet
        dtInward.ComboBox(3).Locked = False

        Dim sSql As String

        ' Batches come in expiry order, so index 0 selected below is the batch with the earliest
        ' ExpDate.
        sSql = "Select BatchNo from M_BatchMaster where ProdId='" & SqlText(ProductCode) & "' Order By ExpDate"
        modCon.MyWs.RetrData(Ds, "M_BatchMaster", sSql, DsnName, UserName, Passw)
        dtInward.ComboBox(3).AutoComplete = False
        dtInward.ComboBox(3).DataSource = Ds.Tables("M_BatchMaster")
        dtInward.ComboBox(3).DisplayMember = "BatchNo"
        dtInward.ComboBox(3).ValueMember = "BatchNo"
        dtInward.ComboBox(3).SelectedIndex = 0
    End Function
    ''' <summary>
    ''' Amount is rate times quantity, and tax is that amount times the column 8 percent, rounded to
    ''' two places through Format. Example: rate 90, quantity 3 and 18% give 270, 48.60 and a total
    ''' of 318.60.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Total, Vat As Double
        Total = dtInward.Cell(rw, 6).DoubleValue * (dtInward.Cell(rw, 7).DoubleValue)
        dtInward.Cell(rw, 9).Text = Total
        Vat = Format(Total * dtInward.Cell(rw, 8).DoubleValue / 100, ".00")
        dtInward.Cell(rw, 10).Text = Vat
        Dim SubTotal As Double
        SubTotal = Total + Vat
        dtInward.Cell(rw, 11).Text = SubTotal


    End Sub
    Public Sub Display()
        Dim j As Integer
        Tot = 0.0
        TotTax = 0.0
        Bv = 0.0
        KitBv = 0.0

        ' Sums columns 9 and 10 over every data row. Blank rows read as 0, so they do not change
        ' the totals.
        For j = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(j, 9).DoubleValue
            TotTax = TotTax + dtInward.Cell(j, 10).DoubleValue

        Next

        Dim spt As Double = Tot + TotTax
        Dim chk As Double

        chk = Math.Floor(spt)
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        ' A fraction under 0.05 rounds down and shows a negative round-off. Otherwise CInt rounds
        ' to the nearest whole number, half to even. Example: 318.60 gives round-off .40 and
        ' payable 319; 318.03 gives -0.03 and payable 318.
        If spt - chk < 0.05 Then
            txtRndOff.Text = Math.Round(chk - spt, 2)
        Else
            txtRndOff.Text = Format((CInt(spt) - spt), "#####.00")
        End If
        ' Math.Round also rounds half to even, so for 318.50 the payable of 318 matches the CInt
        ' branch above.
        txtPayable.Text = Math.Round(Tot + TotTax, 0)

    End Sub
    ''' <summary>
    ''' Prices a row whose product (column 2) and batch (column 3) are already set. CheckStock runs
    ''' first, then LoadTax fills column 8 and ProdTax. Name, MRP and DP then come from the product
    ''' and batch lookup, and the rate is written to column 6. It returns False when the batch row
    ''' is missing and leaves the result at its default when stock or tax fails.
    ''' </summary>
    Private Function GetProductName() As Boolean

        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() Then


                Dim DpCal, DpCal1, Comm As Double


                Dim ProductSync As New DataTable
                Dim BatchSync As New DataTable

                Dim Dst As New DataSet
                Dim sSql As String
                Dim DsComm As New DataSet
                Dim sSql1 As String

                sSql = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' and b.BatchNo='" & SqlText(dtInward.Cell(rw, 3).Text) & "'  "
                modCon.MyWs.RetrData(Dst, "M_ProductMaster", sSql, DsnName, UserName, Passw)
                ' CardIssue is stored but not tested here, so kit products are accepted on this
                ' path.
                If Dst.Tables("M_ProductMaster").Rows.Count > 0 Then CardIssue = Dst.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                If Dst.Tables("M_ProductMaster").Rows.Count = 0 Then
                    MsgBox("Please Create Batch First")
                    dtInward.Cell(rw, 0).SetFocus()
                    GetProductName = False


                Else

                    GetProductName = True

                    If Dst.Tables("M_ProductMaster").Rows.Count > 0 Then
                        dtInward.Cell(rw, 4).Text = Dst.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                        dtInward.Cell(rw, 5).Text = Dst.Tables("M_ProductMaster").Rows(0).Item("MRP")
                        DpCal = Dst.Tables("M_ProductMaster").Rows(0).Item("DP")
                        CatId = Dst.Tables("M_ProductMaster").Rows(0).Item("CatId")

                    End If

                    With dtInward
                        .Column(4).Locked = True
                        .Column(5).Locked = True
                        .Column(6).Locked = True
                        .Column(8).Locked = True
                        .Column(9).Locked = True
                        .Column(10).Locked = True
                        .Column(11).Locked = True
                    End With
                    sSql1 = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & modCon.LId & "'"
                    modCon.MyWs.RetrData(DsComm, "M_PartyDiscount", sSql1, DsnName, UserName, Passw)
                    GroupId = modCon.LId
                    ' Reads Rows(0), so the current group must have a row in M_PartyDiscount.
                    Comm = DsComm.Tables("M_PartyDiscount").Rows(0).Item("Commission")
                    ' Group 1 pays half of DP. Other groups take DP less the commission percent,
                    ' then remove tax. Example: DP 118 and 10% commission give 106.20, and with
                    ' 18% tax 106.20 / 118 * 100 = 90.00. For group 1, DP 118 gives 59.00.
                    If GroupId = 1 Then
                        DpCal1 = DpCal / 2
                        DpCal = DpCal - DpCal1
                    Else
                        DpCal1 = (DpCal * Comm) / 100
                        DpCal = DpCal - DpCal1
                        DpCal = (DpCal / (100 + ProdTax)) * 100
                    End If
                    dtInward.Cell(rw, 6).Text = Format(DpCal, ".00")
                    dtInward.Cell(rw, 6).SetFocus()


                End If

            End If
        Else
            ' CheckStock has already shown its message; this only returns focus to column 0 and
            ' redraws the grid.
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            dtInward.AutoRedraw = True
            dtInward.Refresh()
        End If

    End Function

    Private Sub frmSalesReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form's KeyDown handler see Escape before the focused control does.
        Me.KeyPreview = True
        path()

        ' CtrImg must come before BackImage, because BackImage reads the ctr slots it fills.
        CtrImg()
        Clear()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        ' The returning party comes from SoldCode and SoldTo and is read-only, so every row of
        ' this return belongs to one party.
        txtPartyCode.Text = SoldCode
        txtReturnTo.Text = SoldTo
        txtPartyCode.ReadOnly = True
        txtReturnTo.ReadOnly = True
        dtpBillDate.Value = Now.Date
        txtRndOff.ReadOnly = True
    End Sub

    Private Sub frmSalesReturn_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then

                ' While the controls panel is visible, Escape asks for confirmation and hides the
                ' panel before closing. Enter is ignored at form level so the grid and fields
                ' handle it.
                If MsgBox("Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    pnlControls.Visible = False
                    Me.Close()
                End If
            End If
        Else
            If e.KeyCode = Keys.Escape Then
                If MsgBox("Closing Window! Are you sure? ", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.Close()
                End If
            ElseIf e.KeyCode = Keys.F4 Then
            End If
        End If
    End Sub
    Private Sub dtpBillDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on the date moves to the reference number field, the next header field.
            txtRefNo.Focus()
        End If
    End Sub
    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        SaveRecord()
    End Sub
    Private Function GenerateReturnNo() As String
        Dim SrSync As New DataTable
        Dim Ds As New DataSet
        Dim sSql As String
        Dim SrSerial As String


        ' The serial is counted per ReturnBy party: with 1001 and 1002 already saved, the next is
        ' 1003, and a party's first return gets 1001.
        sSql = "Select Case When Max(SrNo) Is Null then 1001 else Max(SrNo)+1 end as SrNo from TrnSalesReturnMain where ReturnBy='" & SqlText(txtPartyCode.Text) & "'"
        Try
            modCon.MyWs.RetrData(Ds, "TrnSalesReturnMain", sSql, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
            ' An empty string tells SaveRecord to stop before it builds any insert.
            Return ""
        End Try
        SrSerial = Ds.Tables("TrnSalesReturnMain").Rows(0).Item("SrNo")
        SrNo = Ds.Tables("TrnSalesReturnMain").Rows(0).Item("SrNo")

        Return (SrNo)

    End Function
    Private Sub SaveRecord()

        ' FType must be set before the inserts below, because both the detail rows and the header
        ' row include it.
        GetFtype()
        If GenerateReturnNo() = "" Then Exit Sub

        Dim sSqlM As String = ""

        Try

            ' Every line's detail row and stock movement, and then the header row, are sent in
            ' one transaction.
            sSqlM = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName"

            ' Row 0 is the header, and rows with an empty barcode cell, such as the blank entry
            ' row added after each quantity, are not saved. The loop reuses the shared rw cursor.
            For rw = 1 To dtInward.Rows - 1
                ' Skipping on column 1 relies on every priced row having its barcode cell filled
                ' by one of the column 1 or column 3 paths.
                If dtInward.Cell(rw, 1).Text = "" Then Continue For

                sSqlM = sSqlM & ";Insert Into TrnSalesReturnDetail(SRNo,ReturnBy,FType,ReturnDate,ProdId,BatchNo,ProductName," & _
                "ReturnQty,Rate,Tax,Amount,TaxAmount,Status)Values("

                sSqlM = sSqlM & " '" & SrNo & "','" & SqlText(txtPartyCode.Text) & "'"

                sSqlM = sSqlM & ", '" & FType & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"

                sSqlM = sSqlM & ",'" & SqlText(UCase(dtInward.Cell(rw, 2).Text)) & "','" & SqlText(UCase(dtInward.Cell(rw, 3).Text)) & "'"


                sSqlM = sSqlM & ",'" & SqlText(UCase(dtInward.Cell(rw, 4).Text)) & "' "

                ' Numbers are written as quoted strings, leaving the database to convert them to
                ' the column types.
                sSqlM = sSqlM & ", '" & dtInward.Cell(rw, 7).IntegerValue & "','" & dtInward.Cell(rw, 6).DoubleValue & "'"

                sSqlM = sSqlM & ", '" & dtInward.Cell(rw, 8).DoubleValue & "'"

                sSqlM = sSqlM & ", '" & dtInward.Cell(rw, 9).DoubleValue & "'"

                sSqlM = sSqlM & ", '" & dtInward.Cell(rw, 10).DoubleValue & "'"


                sSqlM = sSqlM & ",'P')"

                sSqlM = sSqlM & ";Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus)Values("


                sSqlM = sSqlM & "'" & SqlText(txtReturnTo.Text) & "' "

                ' This RefNo uses the same "RBCGR/party/serial" text as the header's SReturnNo
                ' below, which links the stock movements to their return.
                sSqlM = sSqlM & ", 'RBCGR/" & SqlText(txtPartyCode.Text) & "/" & SrNo & "'"


                sSqlM = sSqlM & ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"

                ' FCode uses the same SoldCode that CheckStock filters on, so these rows count
                ' toward later stock sums.
                sSqlM = sSqlM & ",'" & modObj.SoldCode & "'"

                sSqlM = sSqlM & ",'" & SqlText(UCase(Trim(dtInward.Cell(rw, 2).Text))) & "'"

                sSqlM = sSqlM & ",'" & SqlText(UCase(dtInward.Cell(rw, 3).Text)) & "'"

                ' The quantity is negated, so a return of 3 is stored as '-3' and lowers the
                ' Sum(Qty) that CheckStock reads.
                sSqlM = sSqlM & ",'" & CStr(-dtInward.Cell(rw, 7).IntegerValue) & "'"


                sSqlM = sSqlM & ", '" & UCase("R") & "'"

                sSqlM = sSqlM & ",'Sales Return'"

                sSqlM = sSqlM & ",'Y')"
            Next

            ' The header is inserted after all detail rows and carries the totals and round-off
            ' that Display last wrote.
            sSqlM = sSqlM & "; Insert Into TrnSalesReturnMain(SReturnNo,SrNo,ReturnBy,Ftype,ReturnDate,RefNo,ReturnTo,RndOff,TotalAmount,TaxAmount,NetPayable,ActiveStatus,Status)values("

            sSqlM = sSqlM & " 'RBCGR/" & SqlText(txtPartyCode.Text) & "/" & SrNo & "' ,'" & SrNo & "','" & SqlText(txtPartyCode.Text) & "'"

            sSqlM = sSqlM & ",'" & FType & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"

            sSqlM = sSqlM & ",'" & SqlText(txtRefNo.Text) & "'"

            sSqlM = sSqlM & ", '" & SqlText(txtReturnTo.Text) & "'"

            sSqlM = sSqlM & ",'" & SqlText(txtRndOff.Text) & "'"

            sSqlM = sSqlM & ",'" & SqlText(txtTotalAmt.Text) & "','" & SqlText(txtTax.Text) & "'"

            sSqlM = sSqlM & ",'" & SqlText(txtPayable.Text) & "'"

            sSqlM = sSqlM & ",'Y'"

            sSqlM = sSqlM & ",'P')"

            ' The commit uses the name that was stored in @TranName when the transaction began.
            sSqlM = sSqlM & ";COMMIT TRANSACTION MyTransaction"

            modCon.MyWs.FireQuery(sSqlM, DsnName, UserName, Passw)
            MsgBox("Goods Return No. is" & "RBCGR/" & txtPartyCode.Text & "/" & SrNo, MsgBoxStyle.Information, "Sale Return")
            ' The grid and header fields are cleared only after FireQuery returns. If it throws,
            ' the message is shown and the entered rows stay on screen.
            GridClear(2, 12, dtInward)
            Clear()

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub GetFtype()
        Dim Sds As New DataSet
        Dim sSql As String
        Dim PGroupSync As New DataTable

        ' Maps SoldBy to an M_GroupMaster prefix. Most codes map to their own first letters, but
        ' "MP" maps to 'G'. An unlisted SoldBy leaves sSql empty.
        If SoldBy = "WR" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='W'"

        ElseIf SoldBy = "D" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='D'"

        ElseIf SoldBy = "P" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='P'"

        ElseIf SoldBy = "A" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='A'"

        ElseIf SoldBy = "MP" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='G'"

        ElseIf SoldBy = "SP" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='SP'"

        ElseIf SoldBy = "C" Then
            sSql = "Select GroupId,PGroupId from M_GroupMaster where Prefix='C'"

        End If

        modCon.MyWs.RetrData(Sds, "M_GroupMaster", sSql, DsnName, UserName, Passw)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Reads Rows(0), so the chosen prefix must exist in M_GroupMaster.
        SupplierId = Sds.Tables("M_GroupMaster").Rows(0).Item("GroupId")
        GroupId = modCon.LId
        ' Maps modCon.LId to the return's FType. Group 5 and unlisted values leave FType as it was
        ' on the previous save.
        If GroupId = 1 Then
            FType = "D"
        ElseIf GroupId = 2 Then
            FType = "P"
        ElseIf GroupId = 3 Then
            FType = "A"
        ElseIf GroupId = 4 Then
            FType = "MP"
        ElseIf GroupId = 6 Then
            FType = "M"
        ElseIf GroupId = 7 Then
            FType = "C"
        ElseIf GroupId = 8 Then
            FType = "SP"
        End If

    End Sub
    Private Sub Clear()
        txtRefNo.Text = ""
        txtTotalAmt.Text = ""
        txtTax.Text = ""
        txtPayable.Text = ""
        ' Resets only the header fields; SaveRecord clears the grid separately through GridClear.
        ' The totals boxes stay disabled because only Display fills them.
        dtpBillDate.Focus()
        txtTax.Enabled = False
        txtTax.BackColor = Color.WhiteSmoke
        txtTotalAmt.Enabled = False
        txtTotalAmt.BackColor = Color.WhiteSmoke
        txtPayable.Enabled = False
        txtPayable.BackColor = Color.WhiteSmoke
    End Sub
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    'doubles single quotes in a value placed inside a SQL string literal
    Private Function SqlText(ByVal Value As String) As String
        ' Example: A'B becomes A''B, which keeps the quote inside the SQL string literal it is
        ' placed in.
        Return Replace(Value, "'", "''")
    End Function


End Class
