Partial Public Class ZalvolorOnlineDs
    Inherits Global.System.Data.DataSet
    
    Public Delegate Sub BillRptTableRowChangeEventHandler(ByVal sender As Object, ByVal e As BillRptTableRowChangeEvent)
    
    Public Delegate Sub WRBillRowChangeEventHandler(ByVal sender As Object, ByVal e As WRBillRowChangeEvent)
    
    Public Delegate Sub PayoutStatementRowChangeEventHandler(ByVal sender As Object, ByVal e As PayoutStatementRowChangeEvent)
    
    Partial Public Class PayoutStatementRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property WelfareSct() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.WelfareSctColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'WelfareSct' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.WelfareSctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CPD() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.CPDColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CPD' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.CPDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NetIncentive() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.NetIncentiveColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NetIncentive' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.NetIncentiveColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDwnPV() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalDwnPVColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDwnPV' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalDwnPVColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DownPVPer() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.DownPVPerColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DownPVPer' in table 'PayoutStatement' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.DownPVPerColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TotalDownBusiness() As Double
            Get
                Try 
                    Return CType(Me(Me.tablePayoutStatement.TotalDownBusinessColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TotalDownBusiness' in table 'PayoutStatement' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tablePayoutStatement.TotalDownBusinessColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSessIdNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.SessIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSessIdNull()
            Me(Me.tablePayoutStatement.SessIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnPartyCodeNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnPartyCodeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnPartyCodeNull()
            Me(Me.tablePayoutStatement.DwnPartyCodeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnPartyNameNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnPartyNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnPartyNameNull()
            Me(Me.tablePayoutStatement.DwnPartyNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProductIdNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.ProductIdColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProductIdNull()
            Me(Me.tablePayoutStatement.ProductIdColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalKitSaleNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalKitSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalKitSaleNull()
            Me(Me.tablePayoutStatement.TotalKitSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKitCommissionNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.KitCommissionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKitCommissionNull()
            Me(Me.tablePayoutStatement.KitCommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsKitBusinessNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.KitBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetKitBusinessNull()
            Me(Me.tablePayoutStatement.KitBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDwnKitSaleNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalDwnKitSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDwnKitSaleNull()
            Me(Me.tablePayoutStatement.TotalDwnKitSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnKitCommissionNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnKitCommissionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnKitCommissionNull()
            Me(Me.tablePayoutStatement.DwnKitCommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnKitBusinessNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnKitBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnKitBusinessNull()
            Me(Me.tablePayoutStatement.DwnKitBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalPVNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalPVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalPVNull()
            Me(Me.tablePayoutStatement.TotalPVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalPVCommissionNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalPVCommissionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalPVCommissionNull()
            Me(Me.tablePayoutStatement.TotalPVCommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPVPerNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.PVPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPVPerNull()
            Me(Me.tablePayoutStatement.PVPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelfStatusNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.SelfStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelfStatusNull()
            Me(Me.tablePayoutStatement.SelfStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnLnStatusNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnLnStatusColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnLnStatusNull()
            Me(Me.tablePayoutStatement.DwnLnStatusColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDwnPVCommissionNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalDwnPVCommissionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDwnPVCommissionNull()
            Me(Me.tablePayoutStatement.TotalDwnPVCommissionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnPVPerNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnPVPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnPVPerNull()
            Me(Me.tablePayoutStatement.DwnPVPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirmLogoNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.FirmLogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirmLogoNull()
            Me(Me.tablePayoutStatement.FirmLogoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFirm1LogoNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.Firm1LogoColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFirm1LogoNull()
            Me(Me.tablePayoutStatement.Firm1LogoColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDwnTotalKitBusinessNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DwnTotalKitBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDwnTotalKitBusinessNull()
            Me(Me.tablePayoutStatement.DwnTotalKitBusinessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSelfBusinessKitNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.SelfBusinessKitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSelfBusinessKitNull()
            Me(Me.tablePayoutStatement.SelfBusinessKitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommssnOnPVNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.CommssnOnPVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommssnOnPVNull()
            Me(Me.tablePayoutStatement.CommssnOnPVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCommssnOnKitSaleNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.CommssnOnKitSaleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCommssnOnKitSaleNull()
            Me(Me.tablePayoutStatement.CommssnOnKitSaleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalIncBySelfNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalIncBySelfColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalIncBySelfNull()
            Me(Me.tablePayoutStatement.TotalIncBySelfColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGrandTotalNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.GrandTotalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGrandTotalNull()
            Me(Me.tablePayoutStatement.GrandTotalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWelfareSctNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.WelfareSctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWelfareSctNull()
            Me(Me.tablePayoutStatement.WelfareSctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCPDNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.CPDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCPDNull()
            Me(Me.tablePayoutStatement.CPDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNetIncentiveNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.NetIncentiveColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNetIncentiveNull()
            Me(Me.tablePayoutStatement.NetIncentiveColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDwnPVNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalDwnPVColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDwnPVNull()
            Me(Me.tablePayoutStatement.TotalDwnPVColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDownPVPerNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.DownPVPerColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDownPVPerNull()
            Me(Me.tablePayoutStatement.DownPVPerColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTotalDownBusinessNull() As Boolean
            Return Me.IsNull(Me.tablePayoutStatement.TotalDownBusinessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTotalDownBusinessNull()
            Me(Me.tablePayoutStatement.TotalDownBusinessColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class BillRptTableRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As BillRptTableRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As BillRptTableRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As BillRptTableRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class WRBillRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As WRBillRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As WRBillRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As WRBillRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class PayoutStatementRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As PayoutStatementRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As PayoutStatementRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As PayoutStatementRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
