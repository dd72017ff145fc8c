Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

''' <summary>
''' Payment detail of one ID (FrmRptIdWisePaySummary) over PaymentSummary rows. Parameters are set by name.
''' </summary>
Public Class RptIdWisePaySummary
    Inherits ReportClass

    ''' <summary>
    ''' The setter ignores assignments, so this class always loads its own embedded
    ''' RptIdWisePaySummary.rpt.
    ''' </summary>
    Public Overrides Property ResourceName() As String
        Get
            Return "RptIdWisePaySummary.rpt"
        End Get
        Set(ByVal value As String)
            ' Do nothing
        End Set
    End Property

#Region " Report Fields "
    ''' <summary>
    ''' Like the parameters below, the sections are looked up by position, here indexes 0 to 4 in
    ''' order.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section1() As Section
        Get
            ' FrmPaymentSummary.Print_Report binds this report to a PaymentSummary table of ten
            ' columns, BillNo through CouponDiscount, read from V_BillPaymentSummary.
            Return Me.ReportDefinition.Sections(0)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section2() As Section
        Get
            Return Me.ReportDefinition.Sections(1)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section3() As Section
        Get
            Return Me.ReportDefinition.Sections(2)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section4() As Section
        Get
            Return Me.ReportDefinition.Sections(3)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Section5() As Section
        Get
            Return Me.ReportDefinition.Sections(4)
        End Get
    End Property
    ''' <summary>
    ''' The parameter properties fetch fields by index, while FrmPaymentSummary sets values by name.
    ''' If the parameter order in the .rpt changes, these properties can return a different field
    ''' even though the by-name calls still work.
    ''' </summary>
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompName() As IParameterField
        Get
            ' Index 0 is expected to be CompName, which FrmPaymentSummary fills from the CompName
            ' value it reads.
            Return Me.DataDefinition.ParameterFields(0)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_CompAdd() As IParameterField
        Get
            ' Index 1 is expected to be CompAdd, the address line set next to CompName.
            Return Me.DataDefinition.ParameterFields(1)
        End Get
    End Property
    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property Parameter_RptHeading() As IParameterField
        Get
            ' Index 2 is expected to be RptHeading; FrmPaymentSummary passes a dated title for its
            ' own period (Type 1) and a plain title otherwise.
            Return Me.DataDefinition.ParameterFields(2)
        End Get
    End Property
#End Region

End Class
