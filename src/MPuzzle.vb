Namespace Puzzle
''' <summary>
''' Declares class MPuzzle in the Puzzle namespace; it has no members and holds no state.
''' </summary>
Class MPuzzle

End Class

End Namespace
