''' <summary>
''' Rectangle stored as its four edges in the left, top, right, bottom order of the Win32 RECT,
''' built from a Rectangle, from edges or from position and size.
''' </summary>
Public Structure RECT
#Region "Fields"
  Public left As Integer
  Public top As Integer
  Public right As Integer
  Public bottom As Integer
#End Region

#Region "Constructors"
  Public Sub New(r As Rectangle)
    Me.New(r.Left, r.Top, r.Right, r.Bottom)
  End Sub

  Public Sub New(left As Integer, top As Integer, right As Integer, bottom As Integer)
    Me.left = left
    Me.top = top
    Me.right = right
    Me.bottom = bottom
  End Sub
#End Region

#Region "Public methods"
  Public Shared Function FromXYWH(x As Integer, _
                                  y As Integer, _
                                  width As Integer, _
                                  height As Integer) As RECT
    ' With x=10, y=20, width=30 and height=40, the edges are 10, 20, 40 and 60.
    Return New RECT(x, y, x + width, y + height)
  End Function
#End Region

#Region "Properties"
  Public ReadOnly Property Size() As Size
    Get
      ' This is the inverse of FromXYWH: edges 10, 20, 40 and 60 give a size of 30 by 40.
      Return New Size(right - left, bottom - top)
    End Get
  End Property
#End Region
End Structure
