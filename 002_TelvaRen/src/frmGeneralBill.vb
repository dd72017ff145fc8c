' Builds an invoice for a general customer on a grid form. A typed customer name is resolved to a
' code. Each scanned or typed barcode then fills a grid row after stock, card-form and tax checks,
' and a quantity entry prices the row and refreshes the totals. Save writes the bill details,
' stock movements, form assignments and the bill header. The handlers share form-level state: rw
' and cl track the active grid cell, while CurrentStock, ProdTax, TaxType and the bill-number
' fields carry values from one step to the next. The steps must follow the entry order, because
' the quantity check uses the CurrentStock left by the last barcode lookup and SaveRecord relies
' on rows already priced.
Option Strict Off
Option Explicit On
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Data.OleDb
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmGeneralBill
    Inherits System.Windows.Forms.Form
    Dim j As Integer
    Dim LGroup() As String
    Dim LPuc() As String
    Dim DisplayFld(5) As String
    Dim ModeModify As Boolean
    ''' <summary>
    ''' rw and cl are set by the grid's RowColChange and GotFocus handlers, and nearly every lookup
    ''' and calculation uses them as the row and column being worked on. SaveRecord also reuses rw
    ''' as its loop counter, so after a save it no longer points at the active cell.
    ''' </summary>
    Dim rw, cl As Integer
    Dim PrimaryValue As String
    ''' <summary>
    ''' Holds the pieces of a barcode split on "/". Split writes index 0 (the batch) into column 3
    ''' and index 1 (the product code) into column 2.
    ''' </summary>
    Dim SecondryValue() As String
    Dim CatId As Integer
    Dim CardIssue As String
    ''' <summary>
    ''' Display rebuilds Tot and TotTax from the grid on each call rather than adding to earlier
    ''' values.
    ''' </summary>
    Dim Tot, TotTax, Bv, KitBv, Bal As Double
    Dim SubProdId, SubBatchNo As String
    Dim SubQty, ParentQty, FinalQty As Integer
    Dim value As String
    Dim Pfx As String
    Dim BillNo As String
    ''' <summary>
    ''' Numeric part of the bill number. GenerateBillNo sets it, and SaveRecord raises it by one
    ''' when that number is already on file for SoldCode.
    ''' </summary>
    Dim SBillNo As Integer
    Dim Offer As String
    Dim Rws, Cls As Integer
    ''' <summary>
    ''' SaveRecord builds CntSeries as a compact list of the form numbers assigned to one detail
    ''' line, with CntFormNo holding the last form number processed.
    ''' </summary>
    Dim CntSeries As String
    Dim Initial, CntFormNo As Integer
    Dim SF As Char
    Dim FType As String
    Dim GroupId As Integer
    Dim SupplierId As Integer
    Dim DTR As DataRow
    Dim TaxType As String
    ''' <summary>
    ''' CheckCardStock stores here the number of unissued forms it found for the row's product.
    ''' </summary>
    Dim CntTotal As Integer
    Dim ModDuplicate As Boolean
    ''' <summary>
    ''' CheckStock fills these from the most recent barcode lookup. The quantity check in
    ''' dtInward_KeyDown compares against CurrentStock, so it reflects whichever product was looked
    ''' up last.
    ''' </summary>
    Dim PurchaseQty, SaleQty, CurrentStock As Integer

    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Sets up 12 columns (0 to 11) and two rows: a header row plus one blank entry row. Column 11
    ''' has width 0 so the card-issue flag travels with the row unseen, and column 6 accepts
    ''' integers only. The form-series grid is prepared here but hidden at load.
    ''' </summary>
    Private Sub LoadGridProperty()
        ''********Delegation Item Details Grid Property************************
        dtInward.Cols = 12
        dtInward.Rows = 2
        dtFormSeries.Cols = 3
        dtFormSeries.Rows = 2
        dtInward.Cell(0, 1).Text = "BarCode"
        dtInward.Cell(0, 2).Text = "Product Code"
        dtInward.Cell(0, 3).Text = "Batch No."
        dtInward.Cell(0, 4).Text = "Product Name"
        dtInward.Cell(0, 5).Text = "MRP"
        dtInward.Cell(0, 6).Text = "Qty"
        dtInward.Cell(0, 7).Text = "Tax(%)"
        dtInward.Cell(0, 8).Text = "Amount"
        dtInward.Cell(0, 9).Text = "Tax Amount"
        dtInward.Cell(0, 10).Text = "Total Amount"
        dtInward.Cell(0, 11).Text = "CardIssue"
        dtInward.Column(11).Width = 0
        dtInward.Column(6).Mask = FlexCell.Grid.MaskEnum.Integer
        '*******************For FormSeries Grid Property*************************

        dtFormSeries.Cell(0, 1).Text = "Product Code"
        dtFormSeries.Cell(0, 2).Text = "Form Series"
        dtFormSeries.Cell(0, 1).Locked = True
        dtFormSeries.Cell(0, 2).Locked = True
        '****************************************************************************


    End Sub
    ''' <summary>
    ''' Fills ctr in the order BackImage indexes it: header label, controls panel, border panel,
    ''' then the form itself. It must run before BackImage, or those slots are empty when indexed.
    ''' </summary>
    Private Sub CtrImg()
        lblHeader.Text = "General Customer Invoice Generation"
        ctr(0) = lblHeader
        ctr(1) = pnlControls
        ctr(2) = pnlBorder
        ctr(3) = Me
    End Sub
    ''' <summary>
    ''' Loads the image file separately for each of the four ctr slots. A missing file makes
    ''' Image.FromFile throw, which stops the form load.
    ''' </summary>
    Function BackImage(ByVal frm As System.Windows.Forms.Form, ByVal imgpath As String, ByRef ctr As Object) As Object
        'frm is the calling form
        ctr(0).BackgroundImage = Drawing.Image.FromFile(imgpath)
        ctr(1).BackgroundImage = Drawing.Image.FromFile(imgpath)
        ctr(2).BackgroundImage = Drawing.Image.FromFile(imgpath)
        ctr(3).BackgroundImage = Drawing.Image.FromFile(imgpath)

    End Function

    ''' <summary>
    ''' KeyPreview lets frmGeneralBill_KeyDown see Escape and Enter before the focused control does.
    ''' The order matters: path() runs before AppPath is used to build the background path, and
    ''' CtrImg runs before BackImage reads ctr.
    ''' </summary>
    Private Sub frmGeneralBill_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.KeyPreview = True
        path()
        CtrImg()
        BackImage(Me, AppPath & "FormBg.Jpg", ctr)
        LoadGridProperty()
        Me.dtFormSeries.Visible = False
    End Sub
    ''' <summary>
    ''' Decides whether enough card forms remain for the row. A product whose IsCardIssue is not "Y"
    ''' passes at once. Otherwise it counts the unissued forms (ActiveStatus 'N') held under
    ''' SoldCode for the product, with the LastModified filter chosen by LId: blank for 1, 'Y' for 2
    ''' and 4, and none for 3. It returns True and sets CntTotal when the column 6 qty does not
    ''' exceed that count; for example, qty 3 against 5 forms passes.
    ''' </summary>
    Private Function CheckCardStock(ByVal ProdCode As String) As Boolean
        Dim dtTable As New DataTable
        Dim Ds As New DataSet
        Dim Str As String
        Dim Adp As SqlDataAdapter
        Dim Cr As Char
        Str = "Select IsCardIssue from M_ProductMaster where ProdId='" & SqlText(ProdCode) & "'"
        MyWs.RetrData(Ds, "M_ProductMaster", Str, DsnName, UserName, Passw)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then
            Cr = Ds.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
        End If
        If Cr = "Y" Then
            If LId = 1 Then
                Str = "Select FormNo from M_FormGeneration where LastModified=''" & _
                      " and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 2 Then
                Str = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 3 Then
                Str = "Select FormNo from M_FormGeneration where  FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            ElseIf LId = 4 Then
                Str = "Select FormNo from M_FormGeneration where LastModified='Y' and FCode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(ProdCode) & "' Order By FormNo"
            End If
            ' The DataSet is reset and replaced so the form query's table is read on its own,
            ' apart from the product table filled above.
            Ds.Reset()
            Ds = New DataSet
            MyWs.RetrData(Ds, "M_FormGeneration", Str, DsnName, UserName, Passw)
            Try

            Catch ex As Exception
            End Try
            ' When no form rows come back, a message is shown and the result keeps its default
            ' value of False.
            If Ds.Tables("M_FormGeneration").Rows.Count > 0 Then
                If dtInward.Cell(rw, 6).IntegerValue <= Ds.Tables("M_FormGeneration").Rows.Count Then
                    CheckCardStock = True
                    CntTotal = Ds.Tables("M_FormGeneration").Rows.Count
                Else
                    CheckCardStock = False

                    MsgBox("Card Not Available", MsgBoxStyle.Information, "SOBM DEPOT...Check Card Stock")
                End If
            Else
                MsgBox("Card Not Available", MsgBoxStyle.Information, "SOBM DEPOT...Check Card Stock")
                dtInward.Focus()
                dtInward.Cell(rw, 1).SetFocus()
            End If
        Else
            CheckCardStock = True
        End If
    End Function
    ''' <summary>
    ''' Runs the stock query only after CheckCardStock passes. It unions three sub-selects for the
    ''' product and the batch in column 3. Positive quantities booked to SoldCode count as purchase,
    ''' and positive quantities sent from SoldCode to another code count as sale. The third
    ''' sub-select adds zeros. The outer select sums by product and sets CurrentStock to purchase
    ''' minus sale.
    ''' </summary>
    Private Function CheckStock(ByVal ProductCode As String) As Boolean
        Dim dtTable As New DataTable
        Dim Ds As New DataSet
        Dim Str As String
        Dim Adp As SqlDataAdapter
        If CheckCardStock(dtInward.Cell(rw, 2).Text) = True Then
            Str = "Select a.ProdId,sum(a.DepoPurchase) as DepoPurchase,Sum(a.DepoSale) as DepoSale,Sum(DepoPurchase-DepoSale) as CurrentStock from "
            Str = Str & "(Select a.ProdId,sum(a.Qty) as DepoPurchase,Sum(0) as DepoSale,Sum(0) as CurrentStock from Im_CurrentStock as a where a.ProdId='" & SqlText(ProductCode) & "' and a.Fcode='" & SoldCode & "' and a.BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' and a.Qty>0 group By a.ProdId Union"
            Str = Str & " Select ProdId,Sum(0) as DepoPurchase,Sum(Qty) as DepoSale,Sum(0) as CurrentStock from Im_CurrentStock where ProdId='" & SqlText(ProductCode) & "' and Fcode<>'" & SoldCode & "' and SupplierCode='" & SoldCode & "' and BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' and Qty>0 Group By ProdId Union"
            Str = Str & " Select ProdId,Sum(0) as DepoPurchase,Sum(0) as DepoSale,Sum(Qty-Qty) as CurrentStock  from Im_CurrentStock where ProdId='" & SqlText(ProductCode) & "' and BatchCode='" & SqlText(dtInward.Cell(rw, 3).Text) & "' and Qty>0 Group By ProdId) as a Group By a.ProdId"
            MyWs.RetrData(Ds, "IM_CurrentStock", Str, DsnName, UserName, Passw)
            Try

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' A batch with no stock rows returns the default False without any message.
            If Ds.Tables("Im_CurrentStock").Rows.Count > 0 Then
                PurchaseQty = Ds.Tables("Im_CurrentStock").Rows(0).Item("DepoPurchase")
                SaleQty = Ds.Tables("Im_CurrentStock").Rows(0).Item("DepoSale")
                CurrentStock = Ds.Tables("Im_CurrentStock").Rows(0).Item("CurrentStock")
                ' Zero or negative stock blocks the row. Purchase 50 and sale 50 leaves 0 and
                ' fails; purchase 50 and sale 20 leaves CurrentStock 30 and passes. The positive
                ' 'O' rows that SaveRecord writes are what the sale branch counts on later checks.
                If PurchaseQty - SaleQty = 0 Or SaleQty > PurchaseQty Then
                    MsgBox("Stock Not Available for Product " & dtInward.Cell(rw, 2).Text, MsgBoxStyle.Information)
                    GridDisable(2, 14, 8, dtInward)
                    CheckStock = False
                    dtInward.Cell(rw, 1).SetFocus()
                Else
                    CheckStock = True
                    GridEnable(2, 15, dtInward)
                End If
            Else

            End If
        End If
    End Function

    ''' <summary>
    ''' Fills a row from a batch/product barcode that Split has already broken into SecondryValue.
    ''' Stock (including card stock) and tax must both pass first. Only then is the product joined
    ''' to its batch and category, and the name, price, category and card flag copied in. Column 5
    ''' is filled from DP here, while GetProductNameWithout fills it from MRP.
    ''' </summary>
    Private Function GetProductName() As Boolean
        Dim DtTable As New DataTable
        Dim TtlTax, OpTax, NetTax, Price, MRP As Double
        Dim Fld(), FrSeriesFld() As String
        Dim Str As String
        Dim ds As New DataSet
        Dim dsTax As New DataSet
        Dim AdpEnroll As SqlDataAdapter
        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() = True Then
                Dim dtCat As New DataTable
                Dim dtCat1 As New DataTable

                Dim ds1 As New DataSet
                Dim dsCat As New DataSet

                Str = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & SqlText(SecondryValue(1)) & "' and b.BatchNo='" & SqlText(SecondryValue(0)) & "'  "
                MyWs.RetrData(ds1, "M_ProductMaster", Str, DsnName, UserName, Passw)
                Try

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' The result is True once tax passes, even if the product query returns no row.
                ' When stock fails, the result stays False and focus returns to column 0.
                GetProductName = True
                If ds1.Tables("M_ProductMaster").Rows.Count > 0 Then
                    dtInward.Cell(rw, 4).Text = ds1.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                    dtInward.Cell(rw, 5).Text = ds1.Tables("M_ProductMaster").Rows(0).Item("DP")
                    Price = ds1.Tables("M_ProductMaster").Rows(0).Item("DP")
                    CatId = ds1.Tables("M_ProductMaster").Rows(0).Item("CatId")
                    CardIssue = ds1.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                    dtInward.Cell(rw, 11).Text = CardIssue


                End If
                ' Locks the looked-up and computed cells, leaving columns 1, 6 and 8 editable on
                ' this row.
                With dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True
                    .Cell(rw, 5).Locked = True
                    .Cell(rw, 7).Locked = True
                    .Cell(rw, 9).Locked = True
                    .Cell(rw, 10).Locked = True
                    .Cell(rw, 11).Locked = True
                End With
                dtInward.Cell(rw, 5).SetFocus()
            Else

            End If
        Else
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()
        End If
    End Function
    ''' <summary>
    ''' Handles a barcode typed without "/" by treating it as a product code in the fixed batch
    ''' B1001. For example, "P12" becomes "B1001/P12" in column 1, Mid from position 7 drops the
    ''' six-character prefix to give "P12" in column 2, and column 3 gets "B1001". It then runs the
    ''' same stock, tax and product steps as GetProductName, except that the product query filters
    ''' by product only.
    ''' </summary>
    Private Function GetProductNameWithout() As Boolean
        Dim dtCat As New DataTable
        Dim dtCat1 As New DataTable
        Dim TtlTax, OpTax, NetTax, Price, MRP As Double
        Dim Str As String
        Dim ds1 As New DataSet
        Dim dsCat As New DataSet
        Dim Fld(), FrSeriesFld() As String
        Dim flg As Boolean

        dtInward.Cell(rw, 1).Text = "B1001/" & dtInward.Cell(rw, 1).Text
        dtInward.Cell(rw, 2).Text = Mid(dtInward.Cell(rw, 1).Text, 7)
        dtInward.Cell(rw, 3).Text = "B1001"
        If CheckStock(dtInward.Cell(rw, 2).Text) = True Then
            If LoadTax() = True Then
                Str = "Select a.ProdId,a.ProductName,a.Mrp,b.BatchNo,a.DP,a.Bv,a.IsCardIssue,c.CatId from M_ProductMaster as a,M_BatchMaster as b,M_CatMaster as c where a.ProdId=b.ProdId and a.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' "
                MyWs.RetrData(ds1, "M_ProductMaster", Str, DsnName, UserName, Passw)
                Try

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                GetProductNameWithout = True
                If ds1.Tables("M_ProductMaster").Rows.Count > 0 Then
                    dtInward.Cell(rw, 4).Text = ds1.Tables("M_ProductMaster").Rows(0).Item("ProductName")
                    dtInward.Cell(rw, 5).Text = ds1.Tables("M_ProductMaster").Rows(0).Item("MRP")
                    Price = ds1.Tables("M_ProductMaster").Rows(0).Item("MRP")
                    CatId = ds1.Tables("M_ProductMaster").Rows(0).Item("CatId")
                    CardIssue = ds1.Tables("M_ProductMaster").Rows(0).Item("IsCardIssue")
                    dtInward.Cell(rw, 11).Text = CardIssue

                End If
                With dtInward
                    .Cell(rw, 2).Locked = True
                    .Cell(rw, 3).Locked = True
                    .Cell(rw, 4).Locked = True
                    .Cell(rw, 5).Locked = True
                    .Cell(rw, 7).Locked = True
                    .Cell(rw, 9).Locked = True
                    .Cell(rw, 10).Locked = True
                    .Cell(rw, 11).Locked = True
                End With
                dtInward.Cell(rw, 5).SetFocus()


            Else
                ' When no tax row exists, the barcode, product and batch cells are emptied so the
                ' row can be entered again.
                SF = "N"
                dtInward.Cell(rw, 1).Text = ""
                dtInward.Cell(rw, 2).Text = ""
                dtInward.Cell(rw, 3).Text = ""
            End If
        Else


            ' This message can follow the one CheckStock has already shown for the same product.
            MsgBox("Stock Not Available for Product" & dtInward.Cell(rw, 2).Text)
            dtInward.Focus()
            dtInward.Cell(rw, 0).SetFocus()

        End If
    End Function
    'Function to Load Tax Information
    Private Function LoadTax() As Boolean
        Dim rate, Tax As Double
        Dim dtTable As New DataTable
        Dim dsTax As DataSet
        Dim Str As String
        Dim TaxCatId As Integer
        Dim Adp As SqlDataAdapter
        Dim dtCat1 As New DataTable
        Dim ds1 As New DataSet
        Dim dsCat As New DataSet
        Dim flg As Boolean
        dsTax = New DataSet
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Reads the VAT rate for the product in the state given by SoldStateCode. The first row's
        ' VatTax becomes ProdTax, and TaxType is set to "VAT", which SaveRecord stores on each
        ' detail line.
        Str = "Select a.ProdCode,a.ProdName,a.CStTax,a.VatTax from M_TaxMaster as a,M_ProductMaster as b where a.ProdCode=b.ProdId and a.StateCode='" & SoldStateCode & "' and  b.ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'  "
        MyWs.RetrData(dsTax, "M_TaxMaster", Str, DsnName, UserName, Passw)
        If dsTax.Tables("M_TaxMaster").Rows.Count > 0 Then
            ProdTax = dsTax.Tables("M_TaxMaster").Rows(0).Item("VatTax")
            TaxType = "VAT"
            LoadTax = True
        Else
            MsgBox("Product Tax Not Registered")
            LoadTax = False
        End If
        ' Column 7 is written whether or not a tax row was found, so on failure it shows whatever
        ' ProdTax held from the previous lookup.
        dtInward.Cell(rw, 7).Text = ProdTax
    End Function
    ''' <summary>
    ''' When the grid gets focus with the header corner active, focus moves to row 1, column 1 so
    ''' entry starts at the first barcode cell.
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
    ''' Keeps rw and cl in step with the active cell; the lookups and calculations read these fields
    ''' instead of the event arguments.
    ''' </summary>
    Private Sub dtInward_RowColChange(ByVal Sender As Object, ByVal e As FlexCell.Grid.RowColChangeEventArgs) Handles dtInward.RowColChange
        cl = e.Col
        rw = e.Row
    End Sub

    ''' <summary>
    ''' Enter drives the row workflow. In column 1, a barcode containing "/" is split into batch and
    ''' product, checked against earlier rows for a duplicate product, then looked up. A barcode
    ''' without "/" goes to GetProductNameWithout. In column 6, the quantity is checked against
    ''' CurrentStock before the row is priced.
    ''' </summary>
    Private Sub dtInward_KeyDown(ByVal Sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtInward.KeyDown
        If e.KeyCode = Keys.Enter Then
            If cl = 1 Then
                If Microsoft.VisualBasic.InStr(dtInward.Cell(rw, 1).Text, "/") Then
                    Split(dtInward.Cell(rw, 1).Text)
                    If CheckDuplicate() = False Then GetProductName()
                Else
                    GetProductNameWithout()
                End If



            End If
        End If

        If e.KeyCode = Keys.Enter Then
            If cl = 6 Then
                ' A quantity above CurrentStock sends focus back to column 5 without pricing: qty
                ' 40 against CurrentStock 30 is refused, while qty 30 is accepted.
                If dtInward.Cell(rw, 6).IntegerValue > CurrentStock Then
                    MsgBox("Stock Not Available Plz Adjust Quantity", MsgBoxStyle.Information, "SOBM WR..Check Stock")
                    dtInward.Focus()
                    dtInward.Cell(rw, 5).SetFocus()
                    Exit Sub
                Else
                    ' CalculateAmount must run before Display, because Display sums the columns 8
                    ' and 9 that CalculateAmount writes. A blank row is then appended and focused,
                    ' which keeps one empty entry row at the end of the grid for SaveRecord and
                    ' ValidateData to skip.
                    CalculateAmount()
                    Display()
                    dtInward.Focus()
                    dtInward.Rows = dtInward.Rows + 1
                    dtInward.Cell(rw + 1, 0).SetFocus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Splits on every "/", so "B7/P12" puts batch "B7" in column 3 and product "P12" in column 2,
    ''' and any further parts are ignored. An empty barcode only shows a message and leaves
    ''' SecondryValue unchanged.
    ''' </summary>
    Private Function Split(ByVal BarCode As String)
        If BarCode = "" Then
            MsgBox("Please Enter BarCode", MsgBoxStyle.OkOnly)
        Else

            SecondryValue = BarCode.Split("/")
            dtInward.Cell(rw, 2).Text = SecondryValue(1)
            dtInward.Cell(rw, 3).Text = SecondryValue(0)

        End If
    End Function
    ''' <summary>
    ''' Compares the column 2 product code, ignoring case, with rows 1 to rw-1. On a match it clears
    ''' the new row's barcode, product and batch, returns True and moves focus one column left. An
    ''' empty code returns False without comparing.
    ''' </summary>
    Private Function CheckDuplicate() As Boolean
        Dim i As Integer
        Dim Test As String
        Dim k, j As Integer
        If cl = 1 Then
            Test = UCase(Trim(dtInward.Cell(rw, 2).Text))
            If Not Test = "" Then
                For i = 1 To rw - 1
                    If UCase(dtInward.Cell(i, 2).Text) = Test Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        dtInward.Cell(rw, 1).Text = ""
                        dtInward.Cell(rw, 2).Text = ""
                        dtInward.Cell(rw, 3).Text = ""
                        dtInward.Focus()
                        dtInward.Cell(rw, (cl - 1)).SetFocus()
                        Exit Function
                    End If
                Next
                For i = (dtInward.Rows) + 1 To (dtInward.Rows - 1)
                    If UCase(dtInward.Cell(i, 2).Text) = Test Then
                        MsgBox("Product '" & dtInward.Cell(rw, 2).Text & "' exists already.", MsgBoxStyle.Critical)
                        CheckDuplicate = True
                        Exit Function
                    End If
                Next
            End If
        End If
    End Function
    ''' <summary>
    ''' Amount is rate times quantity, tax is that amount times the column 7 percentage divided by
    ''' 100, and the total is their sum. For example, rate 100, qty 3 and tax 5 give 300, 15 and 315
    ''' in columns 8, 9 and 10.
    ''' </summary>
    Public Sub CalculateAmount()
        Dim Amt, TaxAmt, TotAmt As Double
        Amt = dtInward.Cell(rw, 5).DoubleValue * dtInward.Cell(rw, 6).DoubleValue
        dtInward.Cell(rw, 8).Text = Amt
        TaxAmt = (Amt * dtInward.Cell(rw, 7).DoubleValue) / 100
        dtInward.Cell(rw, 9).Text = TaxAmt
        TotAmt = Amt + TaxAmt
        dtInward.Cell(rw, 10).Text = TotAmt
    End Sub
    ''' <summary>
    ''' Rebuilds the totals from every row below the header; the blank entry row adds zero. Rows of
    ''' 300/15 and 200/10 give total 500, tax 25 and payable 525.
    ''' </summary>
    Public Sub Display()
        Dim I As Integer
        Tot = 0
        TotTax = 0
        Bv = 0
        KitBv = 0
        For I = 1 To dtInward.Rows - 1
            Tot = Tot + dtInward.Cell(I, 8).DoubleValue
            TotTax = TotTax + dtInward.Cell(I, 9).DoubleValue
        Next
        txtTotalAmt.Text = Tot
        txtTax.Text = TotTax
        txtPayable.Text = (Tot + TotTax)

    End Sub
    ''' <summary>
    ''' Appends a grid row, then looks up the child products registered under the current row's
    ''' product. When any exist, the current row's barcode, code, batch, name and quantity are
    ''' copied into row 1 of ObjOffer's grid with redraw suspended, and ProdId, BillQty and
    ''' OfferProdId are set. The row is appended whether or not a match is found.
    ''' </summary>
    Function ChkOffer(ByVal ProductCode As String) As Boolean
        Dim DtTable As New DataTable
        Dim Ds As New DataSet
        Dim Str As String
        Dim Adp As SqlDataAdapter
        dtInward.Rows = dtInward.Rows + 1
        Str = "SELECT a.ProdId,a.ProductName,b.ParentProdId,b.SubProdId,b.SubBatchNo as 'Batch No',c.[ProductName] AS 'Product Name',b.SCHEME " & _
            " FROM M_ProductMaster AS a,[ChildProductRegistration] AS b,[M_ProductMaster] AS c " & _
        " WHERE a.ProdId=b.[ParentProdId] AND b.[SubProdId]=c.[ProdId] " & _
        " AND a.[ProdId]='" & SqlText(dtInward.Cell(rw, 2).Text) & "'"
        MyWs.RetrData(Ds, "M_ProductMaster", Str, DsnName, UserName, Passw)
        Try

        Catch ex As Exception

        End Try
        If Ds.Tables("M_ProductMaster").Rows.Count > 0 Then

            ChkOffer = True
            ObjOffer.dtInward.AutoRedraw = False
            ObjOffer.dtInward.Cell(1, 1).Text = dtInward.Cell(rw, 1).Text
            ObjOffer.dtInward.Cell(1, 2).Text = dtInward.Cell(rw, 2).Text
            ObjOffer.dtInward.Cell(1, 3).Text = dtInward.Cell(rw, 3).Text
            ObjOffer.dtInward.Cell(1, 4).Text = dtInward.Cell(rw, 4).Text
            ObjOffer.dtInward.Cell(1, 5).Text = dtInward.Cell(rw, 6).Text
            ProdId = dtInward.Cell(rw, 2).Text
            BillQty = dtInward.Cell(rw, 6).IntegerValue
            ObjOffer.dtInward.AutoRedraw = True
            OfferProdId = dtInward.Cell(rw, 2).Text

        Else
            ChkOffer = False
        End If
    End Function

    ''' <summary>
    ''' Turns the typed customer name into a code. A candidate code is built from the 'WC' row of
    ''' M_Initials as RefType followed by LastValue; LastValue 57 gives "WC57". If no customer has
    ''' exactly that name, a new row with the candidate code is added and LastValue is incremented.
    ''' The table is then saved and re-read so that txtPartyCode shows the code held in
    ''' M_CustMaster.
    ''' </summary>
    Private Function GetCustomerCode()
        Dim DtTable As New DataTable
        Dim Ds As New DataSet
        Dim Str As String
        Dim DR As DataRow
        Dim Ins As String
        Dim SaveMsg As String
        Dim Adp As SqlDataAdapter
        Str = "Select * from M_Initials where CompId=0 and RefType='WC'"
        MyWs.RetrData(Ds, "M_Initials", Str, DsnName, UserName, Passw)
        Try

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If Ds.Tables("M_Initials").Rows.Count > 0 Then
            PartyCode = Ds.Tables("M_Initials").Rows(0).Item("RefType") & Ds.Tables("M_Initials").Rows(0).Item("LastValue")
        End If
        Ds.Reset()
        Ds = New DataSet
        Str = "Select * from M_CustMaster where CustomerName='" & SqlText(Me.txtPartyName.Text) & "'"
        MyWs.RetrData(Ds, "M_CustMaster", Str, DsnName, UserName, Passw)
        DR = Ds.Tables("M_CustMaster").NewRow
        With DR
            .Item("CustomerCode") = PartyCode
            .Item("CustomerName") = Me.txtPartyName.Text
        End With
        ' The counter advances only when a new customer row is added, so looking up an existing
        ' name does not use up a code.
        If Ds.Tables("M_CustMaster").Rows.Count = 0 Then
            DR("CustomerCode") = PartyCode
            Ds.Tables("M_CustMaster").Rows.Add(DR)
            Ins = "Update M_Initials Set LastValue=LastValue+1 where CompId=0 and RefType='WC'"
            MyWs.FireQuery(Ins, DsnName, UserName, Passw)
        Else
            DR("CustomerCode") = PartyCode
        End If
        MyWs.SaveData(Ds, "M_CustMaster", Str, DsnName, UserName, Passw, SaveMsg)
        Str = "Select * from M_CustMaster where CustomerName='" & SqlText(Me.txtPartyName.Text) & "'"
        MyWs.RetrData(Ds, "M_CustMaster", Str, DsnName, UserName, Passw)
        If Ds.Tables("M_CustMaster").Rows.Count > 0 Then
            Me.txtPartyCode.Text = Ds.Tables("M_CustMaster").Rows(0).Item("CustomerCode")
        End If
    End Function

    ''' <summary>
    ''' Enter on the name locks the code box, resolves the code and moves to the first barcode cell.
    ''' An empty name stops with a message before any lookup.
    ''' </summary>
    Private Sub txtPartyName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPartyName.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPartyCode.ReadOnly = True
            If Me.txtPartyName.Text = "" Then
                MsgBox("Please Enter Customer Name")
                Exit Sub
            Else
                GetCustomerCode()

            End If
            dtInward.Focus()
            dtInward.Cell(1, 1).SetFocus()
        End If
    End Sub
    ''' <summary>
    ''' Writes the whole bill. The bill number is generated before validation, then checked against
    ''' TrnBillMain for SoldCode. Each priced row gets a TrnBillDetails row, card forms if flagged,
    ''' and a pair of stock rows. After the loop, the TrnBillMain header is written from the totals,
    ''' the M_Initials counter for LId is advanced and the form is cleared. Any exception shows its
    ''' message and deletes the TrnFormGeneration rows for this bill number.
    ''' </summary>
    Private Sub SaveRecord()
        GenerateBillNo()
        Dim Str, Ins As String
        Dim FormStr, SaveMsg As String
        Dim i, FormIdx As Integer
        Dim FormToaster As String
        Dim PrimaryValue As String
        Dim DtTable As New DataTable
        Dim Ds, DsFormNo, ChkDs As New DataSet
        Dim cmd, cmd1, cmd2 As New SqlCommand
        Dim Bk As SqlCommandBuilder
        If ValidateData() Then
            Str = "Select SbillNo from TrnBillMain where SBillNo=" & SBillNo & " and SoldBy='" & SoldCode & "'"
            MyWs.RetrData(ChkDs, "TrnBillMain", Str, DsnName, UserName, Passw)
            ' If the generated serial is already on file for SoldCode, it is raised by one; for
            ' example, 42 on file gives SBillNo 43 and a bill number of Pfx/SoldCode/43.
            If ChkDs.Tables("TrnBillMain").Rows.Count > 0 Then
                SBillNo = SBillNo + 1
                Me.BillNo = Pfx & "/" & SoldCode & "/" & SBillNo
            Else
                SBillNo = SBillNo
                Me.BillNo = Pfx & "/" & SoldCode & "/" & SBillNo
            End If
            Try
                ' Saves rows 1 to Rows-2, leaving out the header and the blank entry row kept at
                ' the end. The loop reuses the form-level rw.
                For rw = 1 To dtInward.Rows - 2
                    Str = "Select * from TrnBillDetails where BillNo='" & Me.BillNo & "'and ProductId='" & SqlText(dtInward.Cell(rw, 2).Text) & "'"
                    MyWs.RetrData(Ds, "TrnBillDetails", Str, DsnName, UserName, Passw)
                    Try

                    Catch ex As Exception

                    End Try
                    Me.CntSeries = ""
                    DTR = Ds.Tables("TrnBillDetails").NewRow
                    With DTR
                        .Item("SBillNo") = SBillNo
                        .Item("BillNo") = BillNo
                        .Item("SoldBy") = SoldCode
                        .Item("BillDate") = dtpBillDate.Value
                        .Item("SupplierId") = -10
                        .Item("Ftype") = "WC"
                        .Item("FCode") = UCase(txtPartyCode.Text)
                        .Item("FormNo") = 0
                        .Item("ProductId") = UCase(dtInward.Cell(rw, 2).Text)
                        .Item("ProductName") = UCase(dtInward.Cell(rw, 4).Text)
                        .Item("BatchNo") = UCase(dtInward.Cell(rw, 3).Text)
                        .Item("Qty") = dtInward.Cell(rw, 6).IntegerValue
                        .Item("Tax") = dtInward.Cell(rw, 7).DoubleValue
                        .Item("Rate") = dtInward.Cell(rw, 5).DoubleValue
                        .Item("Remarks") = "Billing To General Customer"
                        ' AndAlso keeps column 15 from being read when the grid has 15 columns or
                        ' fewer. BvValue is written as 0 in both branches.
                        If dtInward.Cols > 15 AndAlso dtInward.Cell(rw, 15).Text = "Y" Then

                            .Item("BvValue") = 0
                            .Item("IsKitBv") = "Y"
                        Else

                            .Item("BvValue") = 0
                            .Item("IsKitBv") = "N"
                        End If
                        .Item("TaxType") = TaxType
                        .Item("TaxAmount") = dtInward.Cell(rw, 9).DoubleValue
                        .Item("Discount") = 0
                        .Item("NetAmount") = dtInward.Cell(rw, 10).DoubleValue
                        ' For a card-issue row, unissued forms for the product are read in FormNo
                        ' order, and up to qty of them are assigned to this bill and customer.
                        ' CntSeries compresses the numbers into ranges: forms 1000001, 1000002 and
                        ' 1000005 give "1000001-1000002,1000005".
                        If dtInward.Cell(rw, 11).Text = "Y" Then
                            CntFormNo = 0
                            CntSeries = ""

                            If LId = 1 Then
                                FormStr = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and LastModified=''" & _
                               "and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' Order By FormNo"
                            ElseIf LId = 2 Then
                                FormStr = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' Order By FormNo"
                            ElseIf LId = 3 Then
                                FormStr = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' Order By FormNo"
                            ElseIf LId = 4 Then
                                FormStr = "Select FormNo from M_FormGeneration where GeneratedBy='Y' and Fcode='" & SoldCode & "' and ActiveStatus='N' and ProdId='" & SqlText(dtInward.Cell(rw, 2).Text) & "' Order By FormNo"
                            End If
                            MyWs.RetrData(DsFormNo, "M_FormGeneration", FormStr, DsnName, UserName, Passw)
                            If DsFormNo.Tables("M_FormGeneration").Rows.Count > 0 Then
                                ' Consecutive numbers only move CntFormNo forward. A gap closes
                                ' the current run with "-last" and starts a new one after a comma.
                                For FormIdx = 0 To Math.Min(dtInward.Cell(rw, 6).IntegerValue, DsFormNo.Tables("M_FormGeneration").Rows.Count) - 1
                                    If CntFormNo = 0 Then
                                        CntFormNo = DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo")
                                        CntSeries = DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo")
                                        Initial = CntFormNo
                                    Else
                                        If (CntFormNo + 1) = DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo") Then
                                            CntFormNo = DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo")
                                        Else
                                            CntSeries = CntSeries & "-" & CntFormNo & "," & DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo")
                                            CntFormNo = DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo")
                                            Initial = CntFormNo
                                        End If
                                    End If
                                    ' Each form is marked active and tied to the bill and party,
                                    ' and a TrnFormGeneration row records it. If either query
                                    ' throws, the form row is put back to unassigned with
                                    ' ActiveStatus 'N' and the loop continues.
                                    PrimaryValue = "Update M_FormGeneration Set ChallanNo='" & Me.BillNo & "',LastModified='Y',FCode='" & SqlText(Me.txtPartyCode.Text) & "',SoldBy='" & SoldCode & "',ActiveStatus='" & "Y" & "',Remarks='" & "Bill Issued To" & SqlText(Me.txtPartyCode.Text) & "' where FormNo= '" & DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo") & "'"
                                    Ins = "Insert Into TrnFormGeneration(FormNo,InvoiceNo,Fcode,SoldBy,RecTimeStamp)values('" & CntFormNo & "','" & BillNo & "','" & SqlText(Me.txtPartyCode.Text) & "','" & SoldCode & "','" & Format(Now, "dd-MMM-yyyy") & "')"
                                    Try
                                        MyWs.FireQuery(Ins, DsnName, UserName, Passw)
                                        MyWs.FireQuery(PrimaryValue, DsnName, UserName, Passw)
                                    Catch ex As Exception
                                        PrimaryValue = "Update M_FormGeneration Set ChallanNo='',LastModified='',Fcode='WR',ActiveStatus='N',Remarks='' where FormNo= '" & DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo") & "'"
                                        PrimaryValue = "Update M_FormGeneration Set ChallanNo='',LastModified='',Fcode='WR',ActiveStatus='N',Remarks='' where FormNo= '" & DsFormNo.Tables("M_FormGeneration").Rows(FormIdx).Item("FormNo") & "'"
                                        MyWs.FireQuery(PrimaryValue, DsnName, UserName, Passw)
                                        MsgBox(ex.Message)
                                    End Try
                                Next
                                If Microsoft.VisualBasic.Right(Me.CntSeries, 1) = "-" Then
                                    Me.CntSeries = Microsoft.VisualBasic.Mid(Me.CntSeries, 1, Len(Me.CntSeries) - 1)
                                    Me.CntSeries = Microsoft.VisualBasic.Mid(Me.CntSeries, 1, 255)
                                End If
                                ' Closes the last run. For forms 1000001 to 1000003, the loop
                                ' leaves CntSeries "1000001" and CntFormNo 1000003; the last seven
                                ' characters differ, so "-1000003" is appended to give
                                ' "1000001-1000003". The seven-character window lines up with
                                ' seven-digit form numbers.
                                If CDbl(Microsoft.VisualBasic.Right(Me.CntSeries, 7)) = CntFormNo Then
                                Else
                                    CntSeries = CntSeries & "-" & CntFormNo
                                End If
                            End If
                        End If
                        .Item("Series") = CntSeries
                    End With
                    DTR("BillNo") = BillNo
                    Ds.Tables("TrnBillDetails").Rows.Add(DTR)
                    MyWs.SaveData(Ds, "TrnBillDetails", Str, DsnName, UserName, Passw, SaveMsg)
                    If Not SaveMsg = "" Then
                    End If

                    ' Writes two stock rows per line. The first books a positive quantity from
                    ' SoldCode to the customer with type 'O', which CheckStock later counts as a
                    ' sale. The second swaps the codes and books the negative quantity with type
                    ' 'I', which the positive-only filters in CheckStock leave out. Qty 3 gives 3
                    ' and -3.
                    Str = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,ActiveStatus) Values("
                    Str = Str & "'" & SoldCode & "', "
                    Str = Str & "'" & BillNo & "',"
                    Str = Str & "'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                    Str = Str & "'" & SqlText(txtPartyCode.Text) & "',"
                    Str = Str & "'" & SqlText(Trim(dtInward.Cell(rw, 2).Text)) & "',"
                    Str = Str & "'" & SqlText(dtInward.Cell(rw, 3).Text) & "',"
                    Str = Str & "'" & dtInward.Cell(rw, 6).IntegerValue & "',"
                    Str = Str & " '" & UCase("O") & "',"
                    Str = Str & "'Y')"

                    Ins = "Insert Into Im_CurrentStock(SupplierCode,RefNo,StockDate,FCode,ProdID,BatchCode,Qty,STYpe,ActiveStatus) Values("
                    Ins = Ins & "'" & SqlText(txtPartyCode.Text) & "', "
                    Ins = Ins & "'" & BillNo & "',"
                    Ins = Ins & "'" & Format(dtpBillDate.Value, "dd-MMM-yyyy") & "',"
                    Ins = Ins & "'" & SoldCode & "',"
                    Ins = Ins & "'" & SqlText(Trim(dtInward.Cell(rw, 2).Text)) & "',"
                    Ins = Ins & "'" & SqlText(dtInward.Cell(rw, 3).Text) & "',"
                    Ins = Ins & " '" & 0 - dtInward.Cell(rw, 6).IntegerValue & "',"
                    Ins = Ins & " '" & UCase("I") & "',"
                    Ins = Ins & "'Y')"

                    MyWs.FireQuery(Str, DsnName, UserName, Passw)
                    MyWs.FireQuery(Ins, DsnName, UserName, Passw)

                Next
                Ds = New DataSet
                Ds.Reset()
                ' A header row is added only when no active header with this bill number exists
                ' yet.
                Str = "Select * from TrnBillMain where ActiveStatus='Y' and BillNo='" & BillNo & "' "
                MyWs.RetrData(Ds, "TrnBillMain", Str, DsnName, UserName, Passw)
                DTR = Ds.Tables("TrnBillMain").NewRow
                With DTR
                    .Item("BillNo") = BillNo
                    .Item("SBillNo") = SBillNo
                    .Item("BillDate") = Format(dtpBillDate.Value, "dd-MMM-yyyy")
                    .Item("Ctype") = "S"
                    .Item("SoldBy") = SoldCode
                    .Item("Fcode") = Me.txtPartyCode.Text
                    .Item("Ftype") = "WC"
                    .Item("SupplierId") = -10
                    .Item("ChDDNo") = 0
                    .Item("ChDate") = Format(Now, "dd-MMM-yyyy")
                    .Item("ChAmt") = 0
                    .Item("BankName") = ""
                    .Item("FormNo") = 0
                    .Item("TaxAmount") = Val(txtTax.Text)
                    .Item("Discount") = 0
                    .Item("KitBvValue") = 0
                    .Item("BvValue") = 0
                    ' CDbl needs the total boxes that Display fills. Empty text makes it throw,
                    ' and the catch below then runs.
                    .Item("Amount") = CDbl(txtTotalAmt.Text)
                    .Item("NetPayable") = CDbl(txtPayable.Text)
                    FormToaster = "Cash"
                    .Item("PayMode") = FormToaster
                    .Item("SessId") = SessId
                    .Item("BvTransfer") = "N"
                    .Item("ActiveStatus") = "Y"
                End With
                If Ds.Tables("TrnBillMain").Rows.Count = 0 Then
                    DTR("BillNo") = BillNo
                    Ds.Tables("TrnBillMain").Rows.Add(DTR)
                Else
                    DTR("BillNo") = BillNo
                End If
                MyWs.SaveData(Ds, "TrnBillMain", Str, DsnName, UserName, Passw, SaveMsg)
                If Not SaveMsg = "" Then

                End If
                ' Advances the M_Initials counter for LId, or seeds the row with its starting
                ' prefix and value when it is missing.
                If LId = 1 Then
                    Str = "Select * From M_Initials where CompId=1 and RefType='SOBM'"
                ElseIf LId = 2 Then
                    Str = "Select * from M_Initials where CompId=2 and RefType='PUC'"
                ElseIf LId = 3 Then
                    Str = "Select * from M_Initials where CompId=3 and RefType='ADC'"
                ElseIf LId = 4 Then
                    Str = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
                End If
                Dim InitDs As New DataSet

                MyWs.RetrData(InitDs, "M_Initials", Str, DsnName, UserName, Passw)
                If InitDs.Tables("M_Initials").Rows.Count = 0 Then
                    If LId = 1 Then
                        Str = "Insert Into M_Initials(CompId,RefType,Prefix,LastValue)Values(1,'SOBM','SOBM',10000)"
                    ElseIf LId = 2 Then
                        Str = "Insert Into M_Initials(CompId,RefType,Prefix,LastValue)Values(2,'PUC','CON ',100)"
                    ElseIf LId = 3 Then
                        Str = "Insert Into M_Initials(CompId,RefType,Prefix,LastValue)Values(3,'ADC','CON',100)"
                    ElseIf LId = 4 Then
                        Str = "Insert Into M_Initials(CompId,RefType,Prefix,LastValue)Values(4,'MPUC','CON',100)"
                    End If
                    MyWs.FireQuery(Str, DsnName, UserName, Passw)
                Else
                    If LId = 1 Then
                        Str = "Update M_Initials Set LastValue=LastValue+1 where CompId=1 and RefType='SOBM'"
                    ElseIf LId = 2 Then
                        Str = "Update M_Initials Set LastValue=LastValue+1 where CompId=2 and RefType='PUC'"
                    ElseIf LId = 3 Then
                        Str = "Update M_Initials Set LastValue=LastValue+1 where CompId=3 and RefType='ADC'"
                    ElseIf LId = 4 Then
                        Str = "Update M_Initials Set LastValue=LastValue+1 where CompId=4 and RefType='MPUC'"
                    End If
                    MyWs.FireQuery(Str, DsnName, UserName, Passw)
                End If

                MsgBox("Record Saved and BillNo is " & BillNo, MsgBoxStyle.Information, "SOBM..General Bill")

                ' Resets the entry boxes and the grid, then returns focus to the bill date to
                ' start the next invoice.
                clear()

                dtpBillDate.Focus()
            Catch ex As Exception
                MsgBox(ex.Message)
                MyWs.FireQuery("Delete from TrnFormGeneration where InvoiceNo='" & BillNo & "'", DsnName, UserName, Passw)

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Empties the customer and total boxes and calls GridClear on the item grid so the next
    ''' invoice starts blank.
    ''' </summary>
    Private Sub clear()
        txtPartyName.Text = ""
        txtPartyCode.Text = ""
        txtTax.Text = ""
        txtTotalAmt.Text = ""
        txtPayable.Text = ""
        txtRndOff.Text = ""
        GridClear(2, 15, dtInward)
    End Sub
    ''' <summary>
    ''' Returns False, with focus on the name box, when the name is empty. It returns True only when
    ''' txtPartyCode also holds a code, which GetCustomerCode fills on Enter.
    ''' </summary>
    Private Function ValidateData() As Boolean
        Dim i As Integer
        If txtPartyName.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "SOBM..Billing")
            txtPartyName.Focus()

            Return (False)
        End If
        ' With no customer code the save is refused and rows with an empty barcode, other than the
        ' blank entry row, are removed.
        If txtPartyCode.Text = "" Then
            MsgBox("Please Enter Party Name", MsgBoxStyle.Information, "SOBM..Billing")
            txtPartyName.Focus()
            ValidateData = False
            ' Runs from the bottom up so that deleting a row does not shift the rows still to be
            ' checked.
            For i = dtInward.Rows - 2 To 1 Step -1
                If dtInward.Cell(i, 1).Text = "" Then
                    dtInward.Row(i).Delete()
                    ValidateData = False
                End If
            Next
            Exit Function

        Else
            ValidateData = True
            Exit Function
        End If
    End Function

    ' Function to generate Bill No. of General Customer
    Private Function GenerateBillNo() As String
        Dim dtTable As New DataTable
        Dim Str As String
        Dim ds As New DataSet
        Dim Adp As SqlDataAdapter
        ' Picks the M_Initials row for LId to get the prefix. The next serial is one more than the
        ' largest SBillNo sold by SoldCode, or 1 when there is none. With prefix "CON", SoldCode
        ' "D01" and a current maximum of 41, the result is "CON/D01/42" and SBillNo 42. A missing
        ' M_Initials row leaves no Rows(0) to read and raises an error.
        If LId = 1 Then
            Str = "Select * from M_Initials where CompId=1 and RefType='ZALVOLOR'"
        ElseIf LId = 2 Then
            Str = "Select * from M_Initials where CompId=2 and RefType='PUC'"
        ElseIf LId = 3 Then
            Str = "Select * from M_Initials where CompId=3 and RefType='ADC'"
        ElseIf LId = 4 Then
            Str = "Select * from M_Initials where CompId=4 and RefType='MPUC'"
        End If
        Try
            MyWs.RetrData(ds, "M_Initials", Str, DsnName, UserName, Passw)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Str = "Select Case When Max(SBillNo) is Null then 1 else Max(SBillNo)+1 end as Value from TrnBillMain where SoldBy='" & SoldCode & "'"
        MyWs.RetrData(ds, "TrnBillMain", Str, DsnName, UserName, Passw)
        Pfx = ds.Tables("M_Initials").Rows(0).Item("Prefix")
        value = ds.Tables("TrnBillMain").Rows(0).Item("Value")
        BillNo = Pfx & "/" & SoldCode & "/" & value
        GenerateBillNo = BillNo
        SBillNo = value
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted SQL literal: Baker's becomes
    ''' Baker''s.
    ''' </summary>
    Private Function SqlText(ByVal SqlValue As String) As String
        Return Replace(SqlValue, "'", "''")
    End Function

    ''' <summary>
    ''' Each click runs the full SaveRecord sequence, including bill number generation.
    ''' </summary>
    Private Sub cmbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbSave.Click
        SaveRecord()

    End Sub

    ''' <summary>
    ''' Drops a row whose barcode is empty when it is left, so blank lines do not stay in the grid;
    ''' the blank entry row at the end is kept.
    ''' </summary>
    Private Sub dtInward_LeaveRow(ByVal Sender As Object, ByVal e As FlexCell.Grid.LeaveRowEventArgs) Handles dtInward.LeaveRow
        If dtInward.Cell(rw, 1).Text = "" And rw < dtInward.Rows - 1 Then
            dtInward.Row(rw).Delete()
        End If
    End Sub

    ''' <summary>
    ''' With KeyPreview on, this handler sees keys first. Enter is ignored here while pnlControls is
    ''' visible, and Escape closes the form after an OK confirmation.
    ''' </summary>
    Private Sub frmGeneralBill_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If pnlControls.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                Exit Sub
            End If
        End If
        If e.KeyCode = Keys.Escape Then
            If MsgBox(("Closing Window! Are you sure? "), MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter on the bill date moves to the customer name, the next step in the entry order.
    ''' </summary>
    Private Sub dtpBillDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpBillDate.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtPartyName.Focus()
        End If
    End Sub

    Private Sub txtPartyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPartyName.TextChanged

    End Sub

    ''' <summary>
    ''' Closes without the confirmation that Escape asks for.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub
End Class
