Namespace Puzzle
''' <summary>
''' The registration dialog that Form1 opens; it checks nothing.
''' </summary>
Public Class Registration_Dialog
    Inherits System.Windows.Forms.Form
End Class
End Namespace
