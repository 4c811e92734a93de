''' <summary>
''' Declares the form class, which defines no members of its own here.
''' </summary>
Public Class frmVerMsg

End Class
