' Stand-in for the maker's NewTexBoxControl.BISPLTextBox (a TextBox subclass): the properties and
' enums the program's designer files set; the box shows EnterColor while it has the focus, LeaveColor after.
Namespace NewTexBoxControl
    Public Class BISPLTextBox
        Inherits System.Windows.Forms.TextBox

        Public Enum DataStayles
            Normal = 0
            ToalpabAutomatic = 1
            NumberOnly = 2
            AlfaNum
            All
            AllBig
            AllCharWithDot
            AllCharWithNumeric
            AllDecimal
            AllNoAlphaOnly
            AllNumeric
            Alpha
            AlphabetAndSpace
            Alphabets
            AlphaNumeric
            AmtOnly
            Character
            CharandNumWithSpace
            CharcterOnly
            Char_Num
            Data
            DecimalNumber
            DigitMinusDot
            Digits
            [Double]
            DoubleData
            Extra
            FreeText
            GeneralData
            Generic
            IntegerNo
            LeftJustified
            ListType
            None
            NonRequired
            NoStyle
            No_DoubleQuotes
            Num
            Number
            Numeric
            Numerics
            OnlyNumeric
            StringData
            Trailing
        End Enum

        Public Enum DataRequired
            No = 0
            Yes
            Disable
            EmailField
            EnableBlank
            Manatory
            Mandatory
            Non_Required
            NotReq
            NotRequired
            [Off]
            [On]
            [Optional]
            Req
            Required
        End Enum

        Public Enum EnterRequired
            No = 0
            Yes
            Disable
            Manatory
            None
            Non_Required
            Normal
            NotReq
            NotRequired
            [Optional]
            [True]
        End Enum

        Public Property DataStyle As DataStayles
        Public Property DRequired As DataRequired
        Public Property ERequired As EnterRequired
        Public Property EnterColor As System.Drawing.Color
        Public Property LeaveColor As System.Drawing.Color
        Public Property MyTextBoxColor As System.Drawing.Color
        Public Property MyText As String
        Public Property SecurityCode As String

        Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
            If Not EnterColor.IsEmpty Then BackColor = EnterColor
            MyBase.OnEnter(e)
        End Sub

        Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
            If Not EnterColor.IsEmpty Then BackColor = LeaveColor
            MyBase.OnLeave(e)
        End Sub
    End Class
End Namespace
