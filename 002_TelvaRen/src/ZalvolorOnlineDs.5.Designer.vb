Option Strict Off
Option Explicit On

Partial Public Class ZalvolorOnlineDs
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WRBillRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BillFor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWRBill.BillForColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BillFor' in table 'WRBill' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWRBill.BillForColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillNoNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BillNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillNoNull()
            Me(Me.tableWRBill.BillNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillDateNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BillDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillDateNull()
            Me(Me.tableWRBill.BillDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSoldByNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.SoldByColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSoldByNull()
            Me(Me.tableWRBill.SoldByColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFormNoNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.FormNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFormNoNull()
            Me(Me.tableWRBill.FormNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductIdNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.ProductIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductIdNull()
            Me(Me.tableWRBill.ProductIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductNameNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.ProductNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductNameNull()
            Me(Me.tableWRBill.ProductNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBatchNoNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BatchNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBatchNoNull()
            Me(Me.tableWRBill.BatchNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQtyNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.QtyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQtyNull()
            Me(Me.tableWRBill.QtyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRateNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.RateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRateNull()
            Me(Me.tableWRBill.RateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBVValueNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BVValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBVValueNull()
            Me(Me.tableWRBill.BVValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTaxAmountNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.TaxAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTaxAmountNull()
            Me(Me.tableWRBill.TaxAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetAmountNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.NetAmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetAmountNull()
            Me(Me.tableWRBill.NetAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalTaxNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.TotalTaxColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalTaxNull()
            Me(Me.tableWRBill.TotalTaxColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDiscountNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.TotalDiscountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDiscountNull()
            Me(Me.tableWRBill.TotalDiscountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetpayableNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.NetpayableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetpayableNull()
            Me(Me.tableWRBill.NetpayableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAmountNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.AmountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAmountNull()
            Me(Me.tableWRBill.AmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBVNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBVNull()
            Me(Me.tableWRBill.BVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetBVNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.NetBVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetBVNull()
            Me(Me.tableWRBill.NetBVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSeriesNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.SeriesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSeriesNull()
            Me(Me.tableWRBill.SeriesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFCodeNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.FCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFCodeNull()
            Me(Me.tableWRBill.FCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRDateNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.LRDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRDateNull()
            Me(Me.tableWRBill.LRDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTransporterNameNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.TransporterNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTransporterNameNull()
            Me(Me.tableWRBill.TransporterNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDispatchToNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.DispatchToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDispatchToNull()
            Me(Me.tableWRBill.DispatchToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFreighttypeNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.FreighttypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFreighttypeNull()
            Me(Me.tableWRBill.FreighttypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFreightAmtNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.FreightAmtColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFreightAmtNull()
            Me(Me.tableWRBill.FreightAmtColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLRNoNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.LRNoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLRNoNull()
            Me(Me.tableWRBill.LRNoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRegDateNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.RegDateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRegDateNull()
            Me(Me.tableWRBill.RegDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRndOffNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.RndOffColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRndOffNull()
            Me(Me.tableWRBill.RndOffColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBillForNull() As Boolean
            Return Me.IsNull(Me.tableWRBill.BillForColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBillForNull()
            Me(Me.tableWRBill.BillForColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class PayoutStatementRow
        Inherits Global.System.Data.DataRow
        
        Private tablePayoutStatement As PayoutStatementDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablePayoutStatement = CType(Me.Table,PayoutStatementDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SessId() As Short
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.SessIdColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SessId' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.SessIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnPartyCode() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnPartyCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnPartyCode' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnPartyCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnPartyName() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnPartyNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnPartyName' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnPartyNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProductId() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.ProductIdColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProductId' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.ProductIdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalKitSale() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalKitSaleColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalKitSale' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalKitSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KitCommission() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.KitCommissionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KitCommission' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.KitCommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property KitBusiness() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.KitBusinessColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'KitBusiness' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.KitBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDwnKitSale() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalDwnKitSaleColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDwnKitSale' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalDwnKitSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnKitCommission() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnKitCommissionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnKitCommission' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnKitCommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnKitBusiness() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnKitBusinessColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnKitBusiness' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnKitBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalPV() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalPVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPV' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalPVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalPVCommission() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalPVCommissionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalPVCommission' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalPVCommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PVPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.PVPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PVPer' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.PVPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SelfStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.SelfStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelfStatus' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.SelfStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnLnStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnLnStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnLnStatus' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnLnStatusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDwnPVCommission() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalDwnPVCommissionColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDwnPVCommission' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalDwnPVCommissionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnPVPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnPVPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnPVPer' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnPVPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FirmLogo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.FirmLogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FirmLogo' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.FirmLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Firm1Logo() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.Firm1LogoColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Firm1Logo' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.Firm1LogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DwnTotalKitBusiness() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DwnTotalKitBusinessColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DwnTotalKitBusiness' in table 'PayoutStatement' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DwnTotalKitBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SelfBusinessKit() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.SelfBusinessKitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SelfBusinessKit' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.SelfBusinessKitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CommssnOnPV() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.CommssnOnPVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommssnOnPV' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.CommssnOnPVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CommssnOnKitSale() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.CommssnOnKitSaleColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CommssnOnKitSale' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.CommssnOnKitSaleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalIncBySelf() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalIncBySelfColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalIncBySelf' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalIncBySelfColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property GrandTotal() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.GrandTotalColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'GrandTotal' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.GrandTotalColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
