' Stand-in for the maker's BISPLNewButton control library: a plain Button subclass.
Namespace BISPLNewButton
    Public Class BISPLNewButton
        Inherits System.Windows.Forms.Button
    End Class
End Namespace
