Imports NewTexBoxControl.BISPLTextBox
Imports System.Data.SqlClient
Public Class frmChallan
    Inherits System.Windows.Forms.Form
    Dim j As Integer
    ''' <summary>
    ''' Neither array is read or written by any method in this class.
    ''' </summary>
    Dim LGroup() As String, LPuc() As String
    Dim DisplayFld(5) As String
    Dim ModeModify As Boolean
    ''' <summary>
    ''' Active grid row and column, kept current by dtInward_RowColChange and dtInward_GotFocus.
    ''' Most grid helpers below read and write cells at (rw, n) instead of taking a row argument, so
    ''' they act on whichever row is active when they are called.
    ''' </summary>
    Dim rw, cl As Integer
    Dim PrimaryValue As String
    ''' <summary>
    ''' Pieces of a slash-separated entry produced by Split. Index 0 holds the text before the first
    ''' slash and index 1 the text after it.
    ''' </summary>
    Dim SecondryValue() As String
    ''' <summary>
    ''' Tot and TotTax are recomputed from scratch by Display on every call. CardIssue is
    ''' overwritten by each product lookup with that product's IsCardIssue flag.
    ''' </summary>
    Dim CatId As Integer, CardIssue As String, Tot, TotTax, Bv, KitBv, Bal As Double
    Dim SubProdId, SubBatchNo As String
    Dim SubQty, ParentQty, FinalQty As Integer
    Dim Offer As String
    Dim Rws, Cls As Integer
    Dim CntSeries As String
    Dim Initial As Integer, CntFormNo As Integer
    Dim SF As Char
    Dim FType As String
    Dim GroupId As Integer, SupplierId As Integer
    Dim BillNo, SrNo As String
    Dim DTR As DataRow
    Dim TaxType As String
    Dim CntTotal As Integer
    Dim ModDuplicate As Boolean
    ''' <summary>
    ''' Quantity of the active row, captured just before the offer lookup so GetOfferQty can scale
    ''' the free quantity from it.
    ''' </summary>
    Dim PQty As Integer
    Private PurchaseQty As Integer
    Dim SaleQty As Integer
    ''' <summary>
    ''' Net stock of the active row's product and batch, set by CheckStock. The Enter handler for
    ''' the quantity column rejects any quantity above it.
    ''' </summary>
    Private CurrentStock As Integer
    ''' <summary>
    ''' Set to 1 only after LoadParty has bound cmbParty. SelectedIndexChanged events raised while
    ''' the DataSource is being assigned therefore see 0 and do not overwrite txtSCode.
    ''' </summary>
    Private MyFlag As Integer
    ''' <summary>
    ''' SearchProduct and SearchBatch hold the product and batch of the row being entered. ChkOffer
    ''' queries by SearchProduct, and FreeProduct is copied from it.
    ''' </summary>
    Private SearchProduct, SearchBatch, FreeProduct, Remarks, MemState As String

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Fills slots 1 to 5 of the shared ctr array with the three panels, the form itself and the
    ''' button panel. BackImage indexes exactly these slots, so this must run before BackImage in
    ''' the Load handler.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "Delivery Challan"
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
        ctr(4) = pnlAmount
        ctr(5) = pnlButton
    End Sub
#End Region


    ''' <summary>
    ''' Loads the image file separately for each of the five controls held in ctr(1) to ctr(5).
    ''' Image.FromFile throws if the file is missing or unreadable, and nothing here catches that.
    ''' </summary>
    Public Function BackImage(ByVal frm As Form, ByVal imgpath As String, ByRef ctr As Object)
        ctr(1).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(4).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
        ctr(5).BackgroundImage = System.Drawing.Image.FromFile(imgpath)
    End Function

    ''' <summary>
    ''' Sets up 13 columns, where column 0 is the row-header column and row 0 the caption row, so
    ''' entry starts at row 1. Columns 5, 8, 10 and 11 are given zero width. They stay hidden but
    ''' still hold MRP, tax percent, tax amount and line total, which CalculateAmount, Display and
    ''' SaveRecord read.
    ''' </summary>
    Private Sub LoadGridProperty()
        dtInward.Cols = 13
        dtInward.Rows = 2
        dtInward.Cell(0, 1).Text = "BarCode"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        ' The batch column is a combo so that FillBatch can bind the product's batch list to it.
        dtInward.Column(3).CellType = FlexCell.Grid.CellTypeEnum.ComboBox
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "MRP"
        dtInward.Cell(0, 6).Text = "Rate"
        dtInward.Cell(0, 7).Text = "Qty"
        dtInward.Cell(0, 8).Text = "Vat/Cst(%)"
        dtInward.Cell(0, 9).Text = "Amount"
        dtInward.Cell(0, 10).Text = "Tax Amount"
        dtInward.Cell(0, 11).Text = "Total Amount"
        dtInward.Cell(0, 12).Text = "Scheme"
        dtInward.Column(7).Mask = CType(6, FlexCell.Grid.MaskEnum)
        With dtInward
            .Column(5).Width = 0
            .Column(8).Width = 0
            .Column(10).Width = 0
            .Column(11).Width = 0
        End With

    End Sub

    ''' <summary>
    ''' Fills the combo with a blank item at index 0 followed by one item per group, excluding
    ''' GroupId 0 and 5. GroupCd runs parallel to the combo: GroupCd(k) holds the id for combo index
    ''' k, and index 0 stays empty. If the fill fails, the error is shown and the combo keeps only
    ''' the blank item.
    ''' </summary>
    Private Sub LoadGroup(ByRef cmb As System.Windows.Forms.ComboBox, ByRef GroupCd() As String)
        Dim Dtbl As New DataTable(), CMD As String, Da As SqlDataAdapter
        ReDim GroupCd(0)
        CMD = "Select * from M_GroupMaster where GroupId Not in(0,5) Order By GroupId"
        Da = New SqlDataAdapter(CMD, cnn)
        Try
            Da.Fill(Dtbl)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        cmb.Items.Clear()
        cmb.Items.Add("")
        ReDim Preserve GroupCd(1)
        If Dtbl.Rows.Count > 0 Then
            For i As Integer = 0 To Dtbl.Rows.Count - 1
                cmb.Items.Add(Dtbl.Rows(i).Item("GroupName"))
                ReDim Preserve GroupCd(i + 1)
                GroupCd(i + 1) = Dtbl.Rows(i).Item("GroupId")
                ' j ends the loop holding the id of the last group returned.
                j = Trim(Dtbl.Rows(i).Item("GroupId"))
                cmb.Text = Trim(Dtbl.Rows(i).Item("GroupName"))
            Next
            ' Selecting index 1 replaces the Text assigned in the loop, so the first group
            ' returned ends up selected.
            cmb.SelectedIndex = 1
        End If
    End Sub

    ''' <summary>
    ''' Expects "batch/product": index 0 goes to the batch column 3 and index 1 to the product
    ''' column 2 of the active row. The Enter handler checks for a slash before calling, since index
    ''' 1 exists only when one is present. An empty value only shows a prompt.
    ''' </summary>
    Private Function Split(ByVal Value As String)
        If Value = "" Then
            MsgBox("Please Enter BarCode")
        Else
            SecondryValue = Value.Split("/"c)
            dtInward.Cell(rw, 2).Text = SecondryValue(1)
            dtInward.Cell(rw, 3).Text = SecondryValue(0)
        End If
    End Function

    ''' <summary>
    ''' Acts only when the active column is 1 or 3, and only once both product and batch are filled.
    ''' Rows above are searched for the same product and batch, compared in upper case. On a match,
    ''' cells 1 to 10 of the active row are blanked, focus moves one column left and the function
    ''' returns True. Rows below are then searched for the same product alone. With no match the
    ''' result stays at its default of False.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim i As Integer, ProdCode As String, BatchNo As String
        If cl = 1 Or cl = 3 Then
            ' The active row's values are trimmed before comparison, but the other rows' cells are
            ' only upper-cased.
            ProdCode = UCase(Trim(dtInward.Cell(rw, 2).Text))
            BatchNo = UCase(Trim(dtInward.Cell(rw, 3).Text))
            If ProdCode <> "" And BatchNo <> "" Then
                For i = 1 To rw - 1
                    If UCase(dtInward.Cell(i, 2).Text) = ProdCode And UCase(dtInward.Cell(i, 3).Text) = BatchNo Then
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
                        ' cl - 1 sends focus from the barcode column to column 0, or from the
                        ' batch column to the product column.
                        dtInward.Cell(rw, cl - 1).SetFocus()
                        Exit Function
                    End If
                Next
                ' Rows below the active one are matched on product code alone, so any later line
                ' with the same product blocks entry whatever its batch.
                For i = rw + 1 To dtInward.Rows - 1
                    If UCase(dtInward.Cell(i, 2).Text) = ProdCode Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' Row 0, column 0 means no data cell has been active yet, so focus jumps to the first entry
    ''' cell at row 1, column 1.
    ''' </summary>
    Private Sub dtInward_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtInward.GotFocus
        rw = dtInward.ActiveCell.Row
        cl = dtInward.ActiveCell.Col
        If rw = 0 And cl = 0 Then
            dtInward.Cell(1, 1).SetFocus()
        Else
            dtInward.Cell(rw, cl).SetFocus()
        End If
    End Sub
    ''' <summary>
    ''' Lowers the row count by one, removing the grid's last row, whenever the row being left has
    ''' an empty barcode cell. This trims the extra row that ChkOffer appends when that row goes
    ''' unused.
    ''' </summary>
    Private Sub dtInward_LeaveRow(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        If dtInward.Cell(rw, 1).Text = "" Then
            dtInward.Rows -= 1
        End If
    End Sub
    Private Sub dtInward_RowColChange(ByVal Sender As System.Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub
    ''' <summary>
    ''' For GroupId 1 the tax is 0 and TaxType becomes "Stock Return". Otherwise VatTax is read for
    ''' the product in SoldStateCode into the shared ProdTax and TaxType becomes "VAT". A missing
    ''' tax entry shows a message, refocuses column 0 and returns False. GetProductName sets GroupId
    ''' to 6 before calling, so there the lookup branch runs.
    ''' </summary>
    Private Function LoadTax() As Boolean
        Dim dtTax As New DataTable(), dtSGBV As New DataTable
        Dim Qry As String, ds As New DataSet, dsGrp As New DataSet
        If GroupId = 1 Then
            dtInward.Cell(rw, 8).Text = 0
            LoadTax = True
            TaxType = "Stock Return"
        Else
            ds.Reset()
            Qry = "Select a.ProdCode,a.ProdName,a.VatTax from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and  b.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'"
            MyWs.RetrData(ds, "M_TaxMaster", Qry, DsnName, UserName, Passw)
            If ds.Tables("M_TaxMaster").Rows.Count > 0 Then
                ProdTax = ds.Tables("M_TaxMaster").Rows(0)("VatTax")
                TaxType = "VAT"
                LoadTax = True
            Else
                MsgBox("Product Tax Not Registered")
                LoadTax = False
                dtInward.Focus()
                dtInward.Cell(rw, 0).SetFocus()
            End If
        End If
        dtInward.Cell(rw, 8).Text = ProdTax
    End Function
    ''' <summary>
    ''' Binds cmbParty to active ledger parties with GroupId below 5, displaying "name-code" and
    ''' using PartyCode as the value. MyFlag is raised only after binding completes.
    ''' </summary>
    Private Sub LoadParty()
        Dim Ds As New DataSet
        Dim Qry As String
        Qry = "Select PartyName+'-'+PartyCode as PartyName,PartyCode from M_LedgerMaster where GroupId<5 and ActiveStatus='Y'"
        Try
            MyWs.RetrData(Ds, "M_LedgerMaster", Qry, DsnName, UserName, Passw)
            cmbParty.DataSource = Ds.Tables("M_LedgerMaster")
            cmbParty.DisplayMember = "PartyName"
            cmbParty.ValueMember = "PartyCode"
            MyFlag = 1
        Catch Exp As Exception
            MsgBox(Exp.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Products not flagged IsCardIssue = "Y" pass straight through as True. Flagged products count
    ''' unused form numbers (ActiveStatus 'N') for SoldCode and the product. The LastModified filter
    ''' depends on LId: empty for 1, 'Y' for 2 and 4, and none for 3 and 7.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim dtIssue As New DataTable, Qry As String
        Dim CardIssue As Char
        Dim ds As New DataSet
        Qry = "Select IsCardIssue from M_ProductMaster where ProdId='" & SqlText(ProdCode) & "'"
        MyWs.RetrData(ds, "M_ProductMaster", Qry, DsnName, UserName, Passw)
        If ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            CardIssue = ds.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
        End If
        If CardIssue = "Y" Then
            If LId = 1 Then
                Qry = "Select FormNo from M_FormGeneration where LastModified='' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 2 Then
                Qry = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 3 Or LId = 7 Then
                Qry = "Select FormNo from M_FormGeneration where  FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 4 Then
                Qry = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            End If
            ds.Reset()
            ds = New DataSet
            MyWs.RetrData(ds, "M_FormGeneration", Qry, DsnName, UserName, Passw)
            If ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 8).IntegerValue <= ds.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    ' CntTotal keeps how many unused forms were found for the product.
                    CntTotal = ds.Tables("M_FormGeneration").Rows.Count
                Else
                    CheckCardStock = False
                    MsgBox("Card Not Available", MsgBoxStyle.Information, "Check Card Stock")
                End If
            End If
        Else
            CheckCardStock = True
        End If
    End Function
    ''' <summary>
    ''' Looks the scanned text up in M_BarCodeMaster and, on a hit, writes product, batch and the
    ''' stored barcode into columns 2, 3 and 1. The result table is named "M_BatchMaster" inside the
    ''' DataSet only, so the reads below must use that same name.
    ''' </summary>
    Private Function GetBarCode() As Boolean
        Dim ds As New DataSet, Qry As String
        Qry = "Select * from M_BarCodeMaster where BarCode='" & SqlText(dtInward.Cell(rw, 1).Text) & "'"
        MyWs.RetrData(ds, "M_BatchMaster", Qry, DsnName, UserName, Passw)
        If ds.Tables("M_BatchMaster").Rows.Count > 0 Then
            GetBarCode = True
            dtInward.Cell(rw, 2).Text = ds.Tables("M_BatchMaster").Rows(0)("ProdId")
            dtInward.Cell(rw, 3).Text = ds.Tables("M_BatchMaster").Rows(0)("BatchNo")
            dtInward.Cell(rw, 1).Text = ds.Tables("M_BatchMaster").Rows(0)("BarCode")
        Else
            GetBarCode = False
        End If
    End Function

    ''' <summary>
    ''' Binds the batches of the given product to the batch combo, ordered by ExpDate. Preselecting
    ''' index 0 therefore offers the earliest-expiring batch first.
    ''' </summary>
    Private Function FillBatch(ByVal ProductCode As String) As Boolean
        Dim ds As New DataSet, Str As String
        dtInward.ComboBox(3).Locked = False
        Str = "Select BatchNo from M_BatchMaster where ProdId='" & SqlText(ProductCode) & "' Order By ExpDate"
        MyWs.RetrData(ds, "M_BatchMaster", Str, DsnName, UserName, Passw)
        dtInward.ComboBox(3).AutoComplete = False

        dtInward.ComboBox(3).DataSource = ds.Tables("M_BatchMaster")
        dtInward.ComboBox(3).DisplayMember = "BatchNo"
        dtInward.ComboBox(3).ValueMember = "BatchNo"
        dtInward.ComboBox(3).SelectedIndex = 0
    End Function

    ''' <summary>
    ''' Sums every Qty entry for SoldCode, product and the batch in column 3. SaveRecord writes
    ''' negative quantities under the issuing FCode, so the sum is a net balance. A product or batch
    ''' with no stock rows at all fails with a prompt. A row whose sum is zero or negative still
    ''' returns True, leaving the quantity check to the Enter handler.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dtStock As New DataTable(), dsStock As New DataSet, Qry As String
        Qry = "Select ProdId,BatchCode,Sum(Qty) as CurrentStock from Im_CurrentStock where FCode='" & SoldCode & _
            "' and ProdId='" & SqlText(ProductCode) & "' and BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' Group By ProdId,BatchCode"
        MyWs.RetrData(dsStock, "Im_CurrentStock", Qry, DsnName, UserName, Passw)
        If dsStock.Tables("Im_CurrentStock").Rows.Count > 0 Then
            CurrentStock = dsStock.Tables("Im_CurrentStock").Rows(0)("CurrentStock")
            CheckStock = True
            GridEnable(2, 15, dtInward)
        Else
            MsgBox("Plz Check Stock", MsgBoxStyle.Information, "GOODS RETURN")
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            CheckStock = False
        End If
    End Function

    ''' <summary>
    ''' Treats the barcode cell as a bare product code under the fixed batch "B1001". The text
    ''' "B1001/" is prefixed to the code, and Mid from character 7 recovers the code after those six
    ''' characters. For example, P100 becomes "B1001/P100" in column 1, "P100" in column 2 and
    ''' "B1001" in column 3. Stock and tax must both pass before any pricing happens.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim Qry As String, DisCount As Double, ErrMsg As String
        Dim BalAdd As Double
        Dim dtDiscount As New DataTable, commission As Double
        Dim dtblTax As New DataTable
        Dim Dsw As New DataSet
        Dim dsDsc As New DataSet
        dtInward.Cell(rw, 1).Text = "B1001/" & dtInward.Cell(rw, 1).Text
        dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 7)
        dtInward.Cell(rw, 3).Text = "B1001"
        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() = True Then
                Qry = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' "
                MyWs.RetrData(Dsw, "M_ProductMaster", Qry, DsnName, UserName, Passw)
                If Dsw.Tables("M_ProductMaster").Rows.Count > 0 Then
                    CardIssue = Dsw.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
                End If
                If Dsw.Tables("M_ProductMaster").Rows.Count = 0 Then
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
                    If Dsw.Tables("M_ProductMaster").Rows.Count > 0 Then
                        dtInward.Cell(rw, 4).Text = Dsw.Tables("M_ProductMaster").Rows(0)("ProductName")
                        dtInward.Cell(rw, 5).Text = Dsw.Tables("M_ProductMaster").Rows(0)("MRP")
                        DisCount = Dsw.Tables("M_ProductMaster").Rows(0)("DP")
                        CatId = Dsw.Tables("M_ProductMaster").Rows(0)("CatId")
                        CardIssue = Dsw.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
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
                    ' Reads the commission percent for party group LId from M_PartyDiscount.
                    ErrMsg = "Select GroupId,Commission from M_PartyDiscount where GroupId='" & LId & "'"
                    MyWs.RetrData(dsDsc, "M_PartyDiscount", ErrMsg, DsnName, UserName, Passw)
                    GroupId = LId
                    commission = dsDsc.Tables("M_PartyDiscount").Rows(0)("Commission")
                    ' Group 1 gets half of DP. Other groups take the commission percent off DP and
                    ' then strip tax. Example: DP 118, commission 10 and tax 18 gives 118 - 11.8 =
                    ' 106.2, then 106.2 / 118 * 100 = 90.00.
                    If GroupId = 1 Then
                        BalAdd = DisCount / 2
                        DisCount = DisCount - BalAdd
                    Else
                        BalAdd = DisCount * commission / 100
                        DisCount = DisCount - BalAdd
                        DisCount = DisCount / (100 + ProdTax) * 100

                    End If
                    dtInward.Cell(rw, 6).Text = Format(DisCount, ".00")
                    dtInward.Cell(rw, 6).SetFocus()
                    Exit Function
                End If
            Else
                ' SF is set to "N" when the tax lookup fails, and the row's code cells are
                ' blanked.
                SF = "N"c
                dtInward.Cell(rw, 1).Text = ""
                dtInward.Cell(rw, 2).Text = ""
                dtInward.Cell(rw, 3).Text = ""
            End If
        Else
            ' Redrawing is paused while the message box is up and restored after focus returns to
            ' the row.
            dtInward.AutoRedraw = False
            MsgBox("Stock Not Available for Product " & UCase(dtInward.Cell(rw, 2).Text))
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            dtInward.AutoRedraw = True
        End If
    End Function

    ''' <summary>
    ''' Enter in column 1 tries the text as a barcode. If it is known, the duplicate check runs and
    ''' then GetProductName. If it is unknown, the text is used as a product code to fill the batch
    ''' combo, and focus moves on without pricing.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                If GetBarCode() = True Then
                    If CheckDuplicate() = False Then
                        SearchProduct = dtInward.Cell(rw, 2).Text
                        SearchBatch = dtInward.Cell(rw, 3).Text
                        GetProductName()
                    End If
                Else
                    FillBatch(dtInward.Cell(rw, 1).Text)
                    dtInward.Focus()
                    dtInward.Cell(rw, 2).SetFocus()
                    Exit Sub
                End If
            End If
        End If
        If e.KeyCode = Keys.Enter Then
            If cl = 3 Then
                ' The selected batch and a slash are put in front of the typed product code. With
                ' product P100 and batch B7 this gives "B7/P100". Split then puts P100 in column 2
                ' and B7 in column 3. The next lines set column 1 to B7 and column 2 to P100, and
                ' SearchBatch reads B7 from column 1.
                dtInward.Cell(rw, 1).Text = dtInward.ComboBox(3).GetItemValue(dtInward.ComboBox(3).SelectedIndex) & "/" & dtInward.Cell(rw, 1).Text
                ' InStr returns the slash position, and any nonzero position counts as True.
                If InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    Split(dtInward.Cell(rw, 1).Text)
                    dtInward.Cell(rw, 1).Text = SecondryValue(0)
                    dtInward.Cell(rw, 2).Text = SecondryValue(1)
                End If
                SearchProduct = dtInward.Cell(rw, 2).Text
                SearchBatch = dtInward.Cell(rw, 1).Text
                If CheckDuplicate() = False Then
                    GetProductName()
                End If
            End If
        End If


        If e.KeyCode = Keys.Enter Then
            If cl = 7 Then
                ' Zero and negative quantities are refused before any amount is worked out.
                If dtInward.Cell(rw, 7).IntegerValue = 0 Or dtInward.Cell(rw, 7).IntegerValue < 0 Then
                    MsgBox("Return Quantity must be greater then 0")
                    dtInward.Focus()
                    dtInward.Cell(rw, 6).SetFocus()
                    Exit Sub
                End If
                ' Line amounts and form totals are updated before the stock comparison, so they
                ' reflect whatever quantity was entered.
                Call CalculateAmount()
                Call Display()
                If dtInward.Cell(rw, 7).IntegerValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 6).SetFocus()
                    Exit Sub

                Else
                    ' A fresh offer form is created on each quantity entry so that ChkOffer can
                    ' write into its grid. ChkOffer also adds a row, which is why focus can move
                    ' to rw + 1 on both branches.
                    ObjChallanOffer = New frmchallanOffer
                    FreeProduct = SearchProduct
                    PQty = dtInward.Cell(rw, 7).IntegerValue
                    ' The lookup inside ChkOffer runs on SearchProduct, which here holds the same
                    ' product as FreeProduct.
                    If ChkOffer(SearchProduct) = True Then
                        ObjOffer = New frmOffer
                        OfferFlagForm = 4
                        ObjOffer.IsMdiContainer = True
                        ObjOffer.StartPosition = FormStartPosition.CenterScreen
                        ObjOffer.Show()
                        ObjOffer.dtInward.Cell(2, 1).SetFocus()
                        dtInward.Cell(rw + 1, 0).SetFocus()
                    Else
                        dtInward.Cell(rw + 1, 0).SetFocus()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always appends one grid row first, whatever the outcome. It then looks for child product
    ''' registrations whose parent is SearchProduct. On a match it copies barcode, product, batch,
    ''' name and quantity of the active row into row 1 of the offer grid. It also sets the shared
    ''' ProdId, BillQty, OfferProdId and OfferGroupId, and returns True. A query error is shown, and
    ''' the result stays False.
    ''' </summary>
    Public Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim Qry, ProductNM, SubProduct As String, Dts As New DataTable, ds As New DataSet
        dtInward.Rows += 1
        Qry = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] AND a.[ProdId]='" & SqlText(SearchProduct) & "'"
        Try
            MyWs.RetrData(ds, "Offer", Qry, DsnName, UserName, Passw)
            If ds.Tables("Offer").Rows.Count > 0 Then
                ProductNM = ds.Tables("Offer").Rows(0)("ProdId")
                SubProduct = ds.Tables("Offer").Rows(0)("SubProdId")
                ChkOffer = True
                ObjChallanOffer.dtInward.AutoRedraw = False
                ObjChallanOffer.dtInward.Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
                ObjChallanOffer.dtInward.Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
                ObjChallanOffer.dtInward.Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
                ObjChallanOffer.dtInward.Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
                ObjChallanOffer.dtInward.Cell(1, 5).Text = dtInward.Cell(rw, 7).Text
                ProdId = dtInward.Cell(rw, 2).Text
                BillQty = CInt(dtInward.Cell(rw, 7).DoubleValue)
                ObjChallanOffer.dtInward.AutoRedraw = True
                OfferGroupId = 6
                OfferProdId = dtInward.Cell(rw, 2).Text
                Remarks = "Free"
            Else
                ChkOffer = False

            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function
    ''' <summary>
    ''' The free quantity is PQty divided by ParentProdQty, times SubProdQty, using floating
    ''' division. For example, PQty 6, ParentProdQty 3 and SubProdQty 1 gives 2. Rows(0) requires a
    ''' registration row for ProdId and SubProductCode.
    ''' </summary>
    Private Sub GetOfferQty()
        Dim Qry As String, dtOfferFactory As New DataTable(), dsOfferFactory As New DataSet
        Qry = "Select ParentProdQty,SubProdQty from ChildProductRegistration where ParentProdId='" & SqlText(ProdId) & "' and SubprodId='" & SqlText(SubProductCode) & "'"
        MyWs.RetrData(dsOfferFactory, "ChildProductRegistration", Qry, DsnName, UserName, Passw)
        ParentProdQty = dsOfferFactory.Tables("ChildProductRegistration").Rows(0)("ParentProdQty")
        SubProdQty = dsOfferFactory.Tables("ChildProductRegistration").Rows(0)("SubProdQty")
        OfferQty = (PQty / ParentProdQty) * SubProdQty
        dtInward.Cell(rw + 1, 8).Text = OfferQty
        dtInward.Cell(rw + 1, 12).Text = dtInward.Cell(rw + 1, 6).DoubleValue * dtInward.Cell(rw + 1, 8).DoubleValue
        dtInward.Cell(rw + 1, 7).Text = dtInward.Cell(rw + 1, 8).IntegerValue * dtInward.Cell(rw + 1, 7).DoubleValue
        dtInward.Cell(rw + 1, 13).Text = dtInward.Cell(rw + 1, 12).DoubleValue * dtInward.Cell(rw + 1, 11).DoubleValue / 100
        dtInward.Cell(rw + 1, 14).Text = dtInward.Cell(rw + 1, 12).DoubleValue + dtInward.Cell(rw + 1, 13).DoubleValue

    End Sub


    ''' <summary>
    ''' Works on the active row only. Amount is rate times quantity, put in column 9. Tax is amount
    ''' times the column-8 percent, formatted to two decimals, in column 10. Total is their sum, in
    ''' column 11. Example: rate 90, quantity 3 and 18% gives 270, 48.60 and 318.60.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim TotAmt, TaxAmt, NetAmt As Double
        TotAmt = dtInward.Cell(rw, 6).DoubleValue * dtInward.Cell(rw, 7).DoubleValue
        dtInward.Cell(rw, 9).Text = TotAmt
        TaxAmt = Format((TotAmt * dtInward.Cell(rw, 8).DoubleValue / 100), ".00")
        dtInward.Cell(rw, 10).Text = TaxAmt
        NetAmt = TotAmt + TaxAmt
        dtInward.Cell(rw, 11).Text = NetAmt
    End Sub
    ''' <summary>
    ''' Sums amount and tax over every data row. A blank trailing row adds 0, since empty cells read
    ''' as 0.
    ''' </summary>
    Public Sub Display()
        Dim i As Integer, TotTaxAmt, RndOff As Double
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For i = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(i, 9).DoubleValue
            TotTax = TotTax + dtInward.Cell(i, 10).DoubleValue
        Next
        TotTaxAmt = Tot + TotTax
        RndOff = Math.Floor(TotTaxAmt)
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        ' When the fraction is under 0.05 the round-off shows floor minus total. For example,
        ' 318.03 shows -0.03 and payable 318. Otherwise it shows CInt(total) minus total: 318.60
        ' shows ".40", because "#####.00" drops the leading zero, and payable is 319.
        If TotTaxAmt - RndOff < 0.05 Then
            txtRndOff.Text = Math.Round((RndOff - TotTaxAmt), 2)
        Else
            txtRndOff.Text = Format(CInt(TotTaxAmt) - TotTaxAmt, "#####.00")
        End If
        ' Math.Round uses banker's rounding here, so a total of exactly 318.50 becomes 318.
        txtPayable.Text = Math.Round(Tot + TotTax, 0)
    End Sub
    ''' <summary>
    ''' Fixes GroupId at 6, so LoadTax takes its lookup branch. The product is priced only when both
    ''' a stock row and a tax entry exist. Name and MRP come from the product joined with the exact
    ''' batch in column 3. The rate is DP with tax removed, and focus then moves to the quantity
    ''' column. The batch column is not locked here, unlike in GetProductNameWithout.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim Qry As String, DisCount As Double, ItemRow As DataRow
        Dim BalAdd As Double
        Dim dtDiscount As New DataTable, commission As Double
        Dim Cash As String
        Dim ds, Dsw As DataSet, dtblTax As DataTable
        GroupId = 6
        ' With AndAlso, LoadTax runs only after the stock check passes, so an out-of-stock product
        ' never raises the tax message.
        If CheckStock(dtInward.Cell(rw, 2).Text) = True AndAlso LoadTax() = True Then
            dtblTax = New DataTable
            Dsw = New DataSet
            ds = New DataSet
            Qry = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,a.IsDiscount from M_ProductMaster as a,M_BatchMaster as b where a.ProdId=b.ProdId and a.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' and b.BatchNo='" & SqlText(dtInward.Cell(rw, 3).Text) & "'  "
            MyWs.RetrData(Dsw, "M_ProductMaster", Qry, DsnName, UserName, Passw)
            If Dsw.Tables("M_ProductMaster").Rows.Count > 0 Then
                CardIssue = Dsw.Tables("M_ProductMaster").Rows(0)("IsCardIssue")
            End If
            If Dsw.Tables("M_ProductMaster").Rows.Count = 0 Then
                MsgBox("Please Create Batch First")
                dtInward.Cell(rw, 0).SetFocus()
                GetProductName = False
            Else
                GetProductName = True
                If Dsw.Tables("M_ProductMaster").Rows.Count > 0 Then
                    dtInward.Cell(rw, 4).Text = Dsw.Tables("M_ProductMaster").Rows(0)("ProductName")
                    dtInward.Cell(rw, 5).Text = Dsw.Tables("M_ProductMaster").Rows(0)("MRP")
                    DisCount = Dsw.Tables("M_ProductMaster").Rows(0)("DP")
                    Cash = Dsw.Tables("M_ProductMaster").Rows(0)("IsDiscount")
                End If
                With dtInward
                    .Column(2).Locked = True
                    .Column(4).Locked = True
                    .Column(5).Locked = True
                    .Column(6).Locked = True
                    .Column(8).Locked = True
                    .Column(9).Locked = True
                    .Column(10).Locked = True
                    .Column(11).Locked = True
                End With
                ' Copies the group-6 discount rows into dtDiscount. Commission ends as the value
                ' of the last matching row, or 0 when none match.
                dtDiscount = GroupDs.Tables("M_PartyDiscount").Clone()
                Dim StrArray() As DataRow = GroupDs.Tables("M_PartyDiscount").Select("GroupId='" & 6 & "'")
                Dim rows As Integer = 0
                While rows < StrArray.Length
                    ItemRow = StrArray(rows)
                    dtDiscount.ImportRow(ItemRow)
                    commission = ItemRow("Commission")
                    rows = rows + 1
                End While
                ' Because GroupId was set to 6 above, the group-6 branch is the one taken.
                ' Example: DP 118 and tax 18 gives 118 / 118 * 100 = 100.00.
                If GroupId = 1 Then
                    BalAdd = DisCount / 2
                    DisCount = DisCount - BalAdd
                ElseIf GroupId = 6 Then
                    DisCount = DisCount / (100 + ProdTax) * 100
                ElseIf GroupId = 9 Then
                    DisCount = DisCount / (100 + ProdTax) * 100
                ElseIf GroupId >= 2 Then
                    If Cash = "Y" Then

                        BalAdd = DisCount * commission / 100
                        DisCount = DisCount - BalAdd
                    End If
                    DisCount = DisCount / (100 + ProdTax) * 100
                End If

                dtInward.Cell(rw, 6).Text = Format(DisCount, ".00")
                dtInward.Cell(rw, 7).SetFocus()
            End If
        Else
            ' Clearing MyFlag stops cmbParty from copying its value into txtSCode until LoadParty
            ' sets it again.
            MyFlag = 0
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' KeyPreview lets the form's own KeyDown see Escape before child controls do. CtrImg must fill
    ''' ctr before BackImage reads it. The grid layout is set after Clear. The party-code and
    ''' return-to boxes are hidden and read-only.
    ''' </summary>
    Private Sub frmSalesReturn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KeyPreview = True
        Call path()
        Call CtrImg()
        Call Clear()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        Label4.Visible = False
        Label5.Visible = False
        txtPartyCode.Visible = False
        txtReturnTo.Visible = False
        txtPartyCode.ReadOnly = True
        txtReturnTo.ReadOnly = True
        dtpBillDate.Value = Now.Date
    End Sub

    ''' <summary>
    ''' When pnlControls is shown, Enter is left to the controls' own handlers, and Escape hides the
    ''' panel and closes the form after confirmation. Otherwise Escape alone asks before closing.
    ''' </summary>
    Private Sub frmSalesReturn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            ElseIf e.KeyCode = Keys.Escape Then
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
            End If
        End If
    End Sub

    Private Sub dtpBillDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtRefNo.Focus()
        End If
    End Sub


    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        Call SaveRecord()
    End Sub

    ''' <summary>
    ''' Returns the next serial number for SoldCode from TrnChallanMain, starting at 1001 when none
    ''' exists. For example, a maximum of 1004 gives 1005. The value is also stored in SrNo, which
    ''' SaveRecord uses. A query error returns "", which makes SaveRecord stop.
    ''' </summary>
    Private Function GenerateReturnNo() As String
        Dim dtrType As New DataTable(), dsrType As New DataSet, Qry As String
        Qry = "Select Case When Max(SrNo) Is Null then 1001 else Max(SrNo)+1 end as SrNo from TrnChallanMain where ReturnBy='" & SoldCode & "'"
        Try
            MyWs.RetrData(dsrType, "TrnSalesReturnMain", Qry, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
            Return ""
        End Try
        GenerateReturnNo = dsrType.Tables("TrnSalesReturnMain").Rows(0)("SrNo")
        SrNo = dsrType.Tables("TrnSalesReturnMain").Rows(0)("SrNo")
        Return SrNo
    End Function

    ''' <summary>
    ''' GetFtype must run first so that FType is set. Lines run from row 1 to Rows - 2, leaving out
    ''' the last grid row, which is the trailing entry row. Each line writes a detail row with
    ''' Status 'C' plus stock entries. The header follows with the totals from the text boxes. The
    ''' reference "Challan/&lt;SoldCode&gt;/&lt;SrNo&gt;" ties the detail, stock and header rows
    ''' together.
    ''' </summary>
    Private Sub SaveRecord()
        Call GetFtype()
        If GenerateReturnNo() = "" Then Exit Sub
        Dim Command As SqlCommand
        Dim ins As String = ""
        For rw = 1 To dtInward.Rows - 2

            ins = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName"

            ins += ";Insert Into TrnChallanDetail(SRNo,ChallanNo,ReturnBy,FType,ReturnDate,ProdId,BatchNo,ProductName,"
            ins += "ReturnQty,Rate,Tax,Amount,TaxAmount,Status)Values("
            ins += " '" & SrNo & "','Challan/" & SoldCode & "/" & SrNo & "','" & SoldCode & "'"
            ' Dates are written as dd-MMM-yyyy text, for example 05-Mar-2024.
            ins += ", '" & FType & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
            ins += ",'" & SqlText(UCase(dtInward.Cell(rw, 2).Text)) & "','" & SqlText(UCase(dtInward.Cell(rw, 3).Text)) & "'"
            ins += ",'" & SqlText(UCase(dtInward.Cell(rw, 4).Text)) & "' "
            ins += ", '" & dtInward.Cell(rw, 7).IntegerValue & "','" & dtInward.Cell(rw, 6).DoubleValue & "'"
            ins += ", '" & dtInward.Cell(rw, 8).DoubleValue & "'"
            ins += ", '" & dtInward.Cell(rw, 9).DoubleValue & "'"
            ins += ", '" & dtInward.Cell(rw, 10).DoubleValue & "'"
            ins += ",'C')"

            ' This stock entry carries the positive quantity under the party's code as FCode, with
            ' SoldCode as supplier.
            ins += ";Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus)Values("
            ins += "'" & SoldCode & "' "
            ins += ", 'Challan/" & SoldCode & "/" & SrNo & "'"
            ins += ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
            ins += ",'" & SqlText(txtSCode.Text) & "'"
            ins += ",'" & SqlText(UCase(Trim(dtInward.Cell(rw, 2).Text))) & "'"
            ins += ",'" & SqlText(UCase(dtInward.Cell(rw, 3).Text)) & "'"
            ins += ",'" & dtInward.Cell(rw, 7).IntegerValue & "'"
            ins += ", '" & UCase("R") & "'"
            ins += ",'Challan'"
            ins += ",'Y')"

            MyWs.FireQuery(ins, DsnName, UserName, Passw)
            ' The paired entry reverses the roles and negates the quantity under FCode SoldCode.
            ' That is the FCode CheckStock sums, so saving lowers the seller's net stock.
            ins += ";Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,Remarks,ActiveStatus)Values("
            ins += "'" & SqlText(txtSCode.Text) & "' "
            ins += ", 'Challan/" & SoldCode & "/" & SrNo & "'"

            ins += ",'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
            ins += ",'" & SoldCode & "'"
            ins += ",'" & SqlText(UCase(Trim(dtInward.Cell(rw, 2).Text))) & "'"
            ins += ",'" & SqlText(UCase(dtInward.Cell(rw, 3).Text)) & "'"
            ins += ",'" & -dtInward.Cell(rw, 7).DoubleValue & "'"
            ins += ", '" & UCase("R") & "'"
            ins += ",'Challan'"
            ins += ",'Y')"
            ins += ";COMMIT TRANSACTION MyTransaction"

            MyWs.FireQuery(ins, DsnName, UserName, Passw)


        Next

        ins = "DECLARE @TranName VARCHAR(20);SELECT @TranName = 'MyTransaction';BEGIN TRANSACTION @TranName"
        ' Header amounts come straight from the text boxes that Display filled, so Display must
        ' have run after the last quantity change.
        ins += "; Insert Into TrnChallanMain(SReturnNo,SrNo,ReturnBy,Ftype,ReturnDate,RefNo,ReturnTo,RndOff,TotalAmount,TaxAmount,NetPayable,ActiveStatus,Remarks,Status)values("
        ins += " 'Challan/" & SoldCode & "/" & SrNo & "' ," & "'" & SrNo & "','" & SoldCode & "'"
        ins += ",'" & FType & "','" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "'"
        ins += ",'" & SqlText(txtRefNo.Text) & "'"
        ins += ", '" & SqlText(txtSCode.Text) & "'"
        ins += ",'" & SqlText(txtRndOff.Text) & "'"
        ins += ",'" & SqlText(txtTotalAmt.Text) & "','" & SqlText(txtTax.Text) & "'"
        ins += ",'" & SqlText(txtPayable.Text) & "'"
        ins += ",'Y'"
        ins += ",'Challan'"
        ins += ",'C')"
        ins += ";COMMIT TRANSACTION MyTransaction"

        Try
            MyWs.FireQuery(ins, DsnName, UserName, Passw)
            MsgBox("Goods Return No. is" & "Challan/" & SoldCode & "/" & SrNo, MsgBoxStyle.Information, "Sale Return")
        Catch ex As Exception
            MsgBox(ex.Message)
            MsgBox("Return Not Saved")
        End Try
        GridClear(2, 12, dtInward)
        Call Clear()
    End Sub

    ''' <summary>
    ''' SupplierId is the group whose Prefix matches SoldBy. FType follows LId: 1 gives D, 2 P, 3 A,
    ''' 4 MP, 6 M and 7 C. Any other LId leaves FType at its previous value.
    ''' </summary>
    Private Sub GetFtype()
        Dim dtType As New DataTable(), dsType As New DataSet, Qry As String
        If SoldBy = "WR" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='W'"
        ElseIf SoldBy = "D" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='D'"
        ElseIf SoldBy = "P" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='P'"
        ElseIf SoldBy = "A" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='A'"
        ElseIf SoldBy = "MP" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='MP'"
        ElseIf SoldBy = "C" Then
            Qry = "Select GroupId,PGroupId from M_GroupMaster where Prefix='C'"
        End If
        MyWs.RetrData(dsType, "M_GroupMaster", Qry, DsnName, UserName, Passw)
        ' Rows(0) requires M_GroupMaster to hold a row for the chosen prefix.
        SupplierId = dsType.Tables("M_GroupMaster").Rows(0)("GroupId")
        GroupId = LId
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
        End If
    End Sub

    ''' <summary>
    ''' Blanks the header and total boxes and disables the totals so that only Display fills them.
    ''' The round-off box is left as it was.
    ''' </summary>
    Private Sub Clear()
        txtRefNo.Text = ""
        txtTotalAmt.Text = ""
        txtTax.Text = ""
        txtPayable.Text = ""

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

    ''' <summary>
    ''' Copies the selected PartyCode into txtSCode once binding is finished, as signalled by
    ''' MyFlag.
    ''' </summary>
    Private Sub cmbParty_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbParty.SelectedIndexChanged
        If MyFlag = 1 Then
            txtSCode.Text = cmbParty.SelectedValue
        End If
    End Sub
    ''' <summary>
    ''' Enter acts like Tab, so keyboard entry moves on to the next control.
    ''' </summary>
    Private Sub cmbParty_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbParty.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' After a member lookup, focus goes to row 1, column 0 of the grid, ready for the first
    ''' barcode.
    ''' </summary>
    Private Sub txtSCode_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSCode.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtSCode.Text <> "" Then
                GetMemberName(txtSCode.Text)
                dtInward.Focus()
                dtInward.Cell(1, 0).SetFocus()
            End If
        End If
    End Sub
    Private Sub cmbCategory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbCategory.KeyDown
        If e.KeyCode = Keys.Enter Then
            SendKeys.Send("{Tab}")
        End If
    End Sub

    ''' <summary>
    ''' GetRow returns the member row as a string, which CreateTable turns into a table named
    ''' M_MemberMaster. On a hit, the ID, name and state are filled in. When GetRow returns an empty
    ''' string no table is added, so the lookup below finds none and the Catch branch shows its
    ''' prompt and clears both boxes.
    ''' </summary>
    Public Function GetMemberName(ByVal IdNo As String)
        Dim Ds As New DataSet, Da, DaBv As New SqlDataAdapter, Dt As New DataTable, Qry As String
        Try
            Qry = "Select a.IDNo,a.FormNo,a.MemName,b.StateName as 'CState' from MstDist as a,MstState as b where a.StateId=b.StateId and a.IdNo='" & SqlText(IdNo) & "'"
            a = MyWs.GetRow(Qry, WebDsnName, WebUserName, WebPassw)
            Dt.Reset()
            Dt = New DataTable("M_MemberMaster")
            If a <> "" Then CreateTable(a, Dt) : Ds.Tables.Add(Dt)
            If Ds.Tables("M_MemberMaster").Rows.Count > 0 Then
                txtSCode.Text = Ds.Tables("M_MemberMaster").Rows(0)("IDNo") : txtName.Text = Ds.Tables("M_MemberMaster").Rows(0)("MemName")
                DName = Ds.Tables("M_MemberMaster").Rows(0)("MemName")
                MemState = Ds.Tables("M_MemberMaster").Rows(0)("CState")
                DName = Ds.Tables("M_MemberMaster").Rows(0)("MemName")
            Else
                MsgBox("Id No. Not Exist!!!", MsgBoxStyle.Information, "Search Member Information")
                txtSCode.Text = "" : txtSCode.Focus()
            End If
        Catch ex As Exception
            MsgBox("Plz Enter IdNo", MsgBoxStyle.Information, "Distributor Billing")
            txtSCode.Text = ""
            txtName.Text = ""
        End Try
    End Function

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal. For example, it's
    ''' becomes it''s.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
End Class
