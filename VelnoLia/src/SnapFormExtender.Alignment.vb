Partial Public Class SnapFormExtender

 ''' <summary>
 ''' Which pair of edges AlignFormSnap lines up: the left and right sides, or the top and bottom.
 ''' </summary>
 Private Enum Alignment
  AlignLeftSide
  AlignTopSide
 End Enum

End Class
