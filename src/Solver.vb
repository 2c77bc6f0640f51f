' Plain data classes: a Piece holds Cages, each Cage holds Klocki blocks, with back-reference
' fields.
Namespace Puzzle
Class Cage
    Public Klocki As List(Of Block)
    Public Parent As Piece
End Class

Class Block
    Public Position As PointF
    Public Color As Color
    Public Owner As Cage
End Class

Class Piece
    Public Cages() As Cage
End Class

Class Frame

End Class
End Namespace
