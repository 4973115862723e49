''' <summary>
''' Declares an empty class body that adds no members or logic of its own.
''' </summary>
Public Class XtraFrmWebProxy

End Class
