Namespace Puzzle
''' <summary>
''' Declares class MGame in the Puzzle namespace, with no fields, methods or other members.
''' </summary>
Class MGame

End Class

End Namespace
