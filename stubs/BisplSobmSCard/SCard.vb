' Stand-in for the BisplSobmSCard smart-card reader COM object (a device): no card is ever present.
' EncryptData/DecryptData hand their text back unchanged; the program only keeps its version in the registry with them.
Namespace BisplSobmSCard
    Public Class _SCard
        Public Property SecurityCode As String
        Public Property SecCode As String
        Public Property PinNo As String
        Public Property Key As Integer

        Public Sub Connect()
        End Sub

        Public Sub Disconnect()
        End Sub

        Public Function PinVerify() As Boolean
            Return False
        End Function

        Public Function ReadData(ByVal Offset As Integer, ByVal Length As Integer) As String
            Return ""
        End Function

        Public Function IsCardInserted() As Boolean
            Return False
        End Function

        Public Function EncryptData(ByVal Data As String) As String
            Return Data
        End Function

        Public Function DecryptData(ByVal Data As String) As String
            Return Data
        End Function
    End Class

    Public Class SCard
        Inherits _SCard
    End Class

    Public Class SCardClass
        Inherits SCard
    End Class
End Namespace

Namespace Interop.BisplSobmSCard
    ' The interop assembly's namespace, which the program imports.
    Public Class SCardClass
        Inherits Global.BisplSobmSCard.SCardClass
    End Class
End Namespace
