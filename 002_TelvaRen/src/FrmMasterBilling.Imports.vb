Imports BISPLNewButton
Imports BisplSobmSCard
Partial Public Class FrmMasterBilling
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


End Class
