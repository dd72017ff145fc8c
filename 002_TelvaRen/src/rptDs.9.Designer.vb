Option Strict Off
Option Explicit On

Partial Public Class rptDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CardDetailRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillDateNull()
            Me(Me.tableCardDetail.BillDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillNoNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.BillNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillNoNull()
            Me(Me.tableCardDetail.BillNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormNoNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.FormNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormNoNull()
            Me(Me.tableCardDetail.FormNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tableCardDetail.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.TaxAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxAmountNull()
            Me(Me.tableCardDetail.TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetPayableNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.NetPayableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetPayableNull()
            Me(Me.tableCardDetail.NetPayableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCardAmountNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.CardAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCardAmountNull()
            Me(Me.tableCardDetail.CardAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCashAmountNull() As Boolean
            Return Me.IsNull(Me.tableCardDetail.CashAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCashAmountNull()
            Me(Me.tableCardDetail.CashAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class SaleReportDsRow
        Inherits Global.System.Data.DataRow
        
        Private tableSaleReportDs As SaleReportDsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableSaleReportDs = CType(Me.Table,SaleReportDsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TinNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs.TinNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TinNo' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs.TinNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs.BillNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs.BillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs.BillDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs.BillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyName() As String
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs.PartyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyName' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs.PartyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs.PartyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyCode' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs.PartyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _0_NetAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs._0_NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '0%NetAmount' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs._0_NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _4_NetAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs._4_NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '4%NetAmount' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs._4_NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _4_TaxAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs._4_TaxAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '4%TaxAmount' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs._4_TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _12_5_NetAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs._12_5_NetAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '12.5%NetAmount' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs._12_5_NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property _12_5_TaxAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableSaleReportDs._12_5_TaxAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column '12.5%TaxAmount' in table 'SaleReportDs' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableSaleReportDs._12_5_TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTinNoNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs.TinNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTinNoNull()
            Me(Me.tableSaleReportDs.TinNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillNoNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs.BillNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillNoNull()
            Me(Me.tableSaleReportDs.BillNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillDateNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs.BillDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillDateNull()
            Me(Me.tableSaleReportDs.BillDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyNameNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs.PartyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyNameNull()
            Me(Me.tableSaleReportDs.PartyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyCodeNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs.PartyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyCodeNull()
            Me(Me.tableSaleReportDs.PartyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_0_NetAmountNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs._0_NetAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_0_NetAmountNull()
            Me(Me.tableSaleReportDs._0_NetAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4_NetAmountNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs._4_NetAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4_NetAmountNull()
            Me(Me.tableSaleReportDs._4_NetAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_4_TaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs._4_TaxAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_4_TaxAmountNull()
            Me(Me.tableSaleReportDs._4_TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12_5_NetAmountNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs._12_5_NetAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12_5_NetAmountNull()
            Me(Me.tableSaleReportDs._12_5_NetAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Is_12_5_TaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableSaleReportDs._12_5_TaxAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Set_12_5_TaxAmountNull()
            Me(Me.tableSaleReportDs._12_5_TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PartyWiseCardDetailRow
        Inherits Global.System.Data.DataRow
        
        Private tablePartyWiseCardDetail As PartyWiseCardDetailDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePartyWiseCardDetail = CType(Me.Table,PartyWiseCardDetailDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyWiseCardDetail.PartyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyCode' in table 'PartyWiseCardDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyWiseCardDetail.PartyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PartyName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePartyWiseCardDetail.PartyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PartyName' in table 'PartyWiseCardDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyWiseCardDetail.PartyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CardAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePartyWiseCardDetail.CardAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CardAmount' in table 'PartyWiseCardDetail' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePartyWiseCardDetail.CardAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyCodeNull() As Boolean
            Return Me.IsNull(Me.tablePartyWiseCardDetail.PartyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyCodeNull()
            Me(Me.tablePartyWiseCardDetail.PartyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPartyNameNull() As Boolean
            Return Me.IsNull(Me.tablePartyWiseCardDetail.PartyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPartyNameNull()
            Me(Me.tablePartyWiseCardDetail.PartyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCardAmountNull() As Boolean
            Return Me.IsNull(Me.tablePartyWiseCardDetail.CardAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCardAmountNull()
            Me(Me.tablePartyWiseCardDetail.CardAmountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class BillRptTableRow
        Inherits Global.System.Data.DataRow
        
        Private tableBillRptTable As BillRptTableDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableBillRptTable = CType(Me.Table,BillRptTableDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BillNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BillNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillDate() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BillDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillDate' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BillDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SoldBy() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.SoldByColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SoldBy' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.SoldByColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FormNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.FormNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FormNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.FormNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductId() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.ProductIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductId' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.ProductIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductName() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.ProductNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductName' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.ProductNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BatchNo() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BatchNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BatchNo' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BatchNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Qty() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.QtyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Qty' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.QtyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Rate() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.RateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Rate' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.RateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BVValue() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.BVValueColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BVValue' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.BVValueColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TaxPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxPer' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TaxPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TaxAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TaxAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxAmount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TaxAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetAmount() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.NetAmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetAmount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.NetAmountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalTax() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.TotalTaxColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalTax' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.TotalTaxColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDiscount() As String
            Get
                Return CType(Me(Me.tableBillRptTable.TotalDiscountColumn),String)
            End Get
            Set
                Me(Me.tableBillRptTable.TotalDiscountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetPayable() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.NetPayableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetPayable' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.NetPayableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Amount() As String
            Get
                Try 
                    Return CType(Me(Me.tableBillRptTable.AmountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Amount' in table 'BillRptTable' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableBillRptTable.AmountColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
