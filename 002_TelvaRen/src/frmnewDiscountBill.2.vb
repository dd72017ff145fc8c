Partial Public Class frmnewDiscountBill
    Inherits System.Windows.Forms.Form


End Class
