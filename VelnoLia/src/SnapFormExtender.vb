Option Strict On
Option Explicit On

Imports System.ComponentModel


Partial Public Class SnapFormExtender
Inherits Component
Implements IExtenderProvider, ISupportInitialize

#Region "Constructors"

 ''' <summary>
 ''' Adding itself to the container lets the container dispose this component together with the
 ''' form that owns the container.
 ''' </summary>
 Public Sub New(ByVal container As IContainer)
  Me.New()
  container.Add(Me)
 End Sub

 Public Sub New()
  MyBase.New()
 End Sub

#End Region

#Region "Members"

 Private _enabled As Boolean = True
 ''' <summary>
 ''' Snap distance in pixels; it starts at the same value as the DefaultValue attribute on
 ''' Distance.
 ''' </summary>
 Private _distance As Integer = 4
 Private _form As System.Windows.Forms.Form = Nothing

#End Region

#Region "Component Properties"

 ''' <summary>
 ''' Only forms that are MDI containers can be extended; any other object returns False.
 ''' </summary>
 Public Function CanExtend(ByVal component As [Object]) As Boolean Implements IExtenderProvider.CanExtend
  If Not TypeOf component Is System.Windows.Forms.Form Then Return False
  Dim f As System.Windows.Forms.Form = DirectCast(component, System.Windows.Forms.Form)
  Return f.IsMdiContainer
 End Function

 <Category("Misc"),
  DefaultValue(True),
  [Description]("Enable to align MDI child forms on moving and resizing.")> _
 Public Property Enabled() As Boolean
  Get
   Return _enabled
  End Get
  Set(ByVal value As Boolean)
   _enabled = value
  End Set
 End Property

 <Category("Misc"),
  DefaultValue(GetType(System.Windows.Forms.Form), Nothing),
  [Description]("Parent MDI form which childs should be aligned.")> _
 Public Property Form() As System.Windows.Forms.Form
  Get
   Return _form
  End Get
  Set(ByVal value As System.Windows.Forms.Form)
   _form = value
  End Set
 End Property

 <Category("Misc"),
  DefaultValue(4),
  [Description]("Distance at which the adhesion will occur.")> _
 Public Property Distance() As Integer
  Get
   Return _distance
  End Get
  Set(ByVal value As Integer)
   ' The range is inclusive, 0 to 20. With 0, best starts at 1, so only exact matches can win,
   ' and those are never applied; snapping then never moves or resizes anything.
   If (value < 0) OrElse (value > 20) Then
    Throw New ArgumentOutOfRangeException("Distance", value, "Only values between 0 and 20 are allowed.")
   End If
   _distance = value
  End Set
 End Property

#End Region

#Region "ISupportInitialize"

 Private Sub Init() Implements ISupportInitialize.BeginInit
  ' nothing to do
 End Sub

 ''' <summary>
 ''' Runs after the designer has set the properties, so Form is known by then. The handler is
 ''' attached only here, so a Form assigned later at run time is never hooked.
 ''' </summary>
 Private Sub Done() Implements ISupportInitialize.EndInit
  If (Not DesignMode) _
  AndAlso (_form IsNot Nothing) Then
   AddHandler _form.MdiChildActivate, AddressOf FormChildActivate
  End If
 End Sub

 ''' <summary>
 ''' Each activation removes the handlers before adding them again, so a child that is activated
 ''' many times still has only one handler of each kind. Enabled is read only at this point, so
 ''' changing it affects a child only when that child is next activated.
 ''' </summary>
 Private Sub FormChildActivate(ByVal sender As Object, ByVal e As EventArgs)
  If _form.ActiveMdiChild Is Nothing Then Return
  Dim child As System.Windows.Forms.Form = _form.ActiveMdiChild
  RemoveHandler child.Move, AddressOf FormMove
  RemoveHandler child.Resize, AddressOf FormResize
  If _enabled Then
   AddHandler child.Move, AddressOf FormMove
   AddHandler child.Resize, AddressOf FormResize
  End If
 End Sub

#End Region

#Region "Forms events"

 Private Sub FormMove(ByVal sender As Object, ByVal e As EventArgs)
  If sender Is Nothing Then Return
  Dim f As System.Windows.Forms.Form = DirectCast(sender, System.Windows.Forms.Form)
  ' Maximized and minimized children are never snapped.
  If f.WindowState <> FormWindowState.Normal Then Return
  Dim rect As Rectangle = CalculateContentRectangle()
  AlignFormSnap(f, rect, Alignment.AlignLeftSide)
  ' The vertical pass reads the form's Location again, so it sees any horizontal shift the first
  ' call made.
  AlignFormSnap(f, rect, Alignment.AlignTopSide)
 End Sub

 Private Sub FormResize(ByVal sender As Object, ByVal e As EventArgs)
  If sender Is Nothing Then Return
  Dim f As System.Windows.Forms.Form = DirectCast(sender, System.Windows.Forms.Form)
  If f.WindowState <> FormWindowState.Normal Then Return
  Dim rect As Rectangle = CalculateContentRectangle()
  AlignFormResize(f, rect)
 End Sub

#End Region

#Region "Resize"

 ''' <summary>
 ''' Span.Position is the edge coordinate on the snapping axis, and Min/Max give the edge's extent
 ''' on the other axis. For the top side the roles of X and Y are swapped, so one routine handles
 ''' both axes.
 ''' </summary>
 Private Sub AlignFormSnap(ByVal target As System.Windows.Forms.Form, ByVal rect As Rectangle, ByVal side As Alignment)
  Dim count As Integer
  Dim areaNear As Span
  Dim areaFar As Span
  Dim dist As Integer
  Dim thisNear As Span
  Dim thisFar As Span
  Dim thisHeight As Integer
  Dim i As Integer
  Dim best As Integer
  Dim newPos As Integer
  Dim thisWidth As Integer
  Dim thisLeft As Integer
  Dim thisTop As Integer

  Dim pt As System.Drawing.Point = target.Location
  thisLeft = pt.X
  pt = target.Location
  thisTop = pt.Y
  thisWidth = target.Size.Width
  thisHeight = target.Size.Height

  If side = Alignment.AlignLeftSide Then
   thisNear = New Span(thisLeft, thisTop, thisTop + thisHeight - 1)
   thisFar = New Span(thisLeft + thisWidth - 1, thisTop, thisTop + thisHeight - 1)
   areaNear = New Span(0, 0, rect.Height - 1)
   areaFar = New Span(rect.Width - 1, 0, rect.Height - 1)
  Else
   thisNear = New Span(thisTop, thisLeft, thisLeft + thisWidth - 1)
   thisFar = New Span(thisTop + thisHeight - 1, thisLeft, thisLeft + thisWidth - 1)
   areaNear = New Span(0, 0, rect.Width - 1)
   areaFar = New Span(rect.Height - 1, 0, rect.Width - 1)
  End If

  count = _form.MdiChildren.Length
  newPos = 0
  dist = 0
  ' Starting above the limit means only candidates within Distance can replace newPos;
  ' Integer.MaxValue from CalcDistance never does.
  best = _distance + 1
  i = 0
  ' Scanning stops early once an exact match (best = 0) is found, because nothing can beat it.
  Do While i < count AndAlso best > 0
   Dim other As System.Windows.Forms.Form = CType(_form.MdiChildren(i), System.Windows.Forms.Form)
   If (Not other Is target) AndAlso other.Visible Then
    Dim otherPt As System.Drawing.Point = other.Location
    Dim otherLeft As Integer = otherPt.X
    otherPt = other.Location
    Dim otherTop As Integer = otherPt.Y
    Dim otherWidth As Integer = other.Size.Width
    Dim otherHeight As Integer = other.Size.Height
    Dim otherNear As Span
    Dim otherFar As Span
    If side = Alignment.AlignLeftSide Then
     otherNear = New Span(otherLeft, otherTop, otherTop + otherHeight - 1)
     ' The far position is one past the other form's right or bottom edge, so snapping thisNear
     ' to it places this form directly beside the other one.
     otherFar = New Span(otherLeft + otherWidth, otherTop, otherTop + otherHeight - 1)
    Else
     otherNear = New Span(otherTop, otherLeft, otherLeft + otherWidth - 1)
     otherFar = New Span(otherTop + otherHeight, otherLeft, otherLeft + otherWidth - 1)
    End If
    dist = CalcDistance(otherNear, thisNear)
    If dist < best Then
     best = dist
     newPos = otherNear.Position
    End If
    dist = CalcDistance(otherFar, thisNear)
    If dist < best Then
     best = dist
     newPos = otherFar.Position
    End If
    ' After the decrement, otherNear is the pixel just before the other form and otherFar is its
    ' last pixel. The two tests below place this form's far edge there. Example: otherLeft 200
    ' and width 150 give otherNear 199, so newPos = 199 - 149 = 50, and this form spans 50..199.
    otherNear.Position -= 1
    otherFar.Position -= 1
    dist = CalcDistance(otherNear, thisFar)
    If dist < best Then
     best = dist
     newPos = (otherNear.Position - (thisFar.Position - thisNear.Position))
    End If
    dist = CalcDistance(otherFar, thisFar)
    If dist < best Then
     best = dist
     newPos = (otherFar.Position - (thisFar.Position - thisNear.Position))
    End If
   End If
   i = i + 1
  Loop
  ' Child locations are relative to the MDI client area, so the container's near edge is 0 and
  ' its far edge is rect.Width-1 or rect.Height-1.
  dist = CalcDistance(areaNear, thisNear)
  If dist < best Then
   best = dist
   newPos = areaNear.Position
  End If
  dist = CalcDistance(areaFar, thisFar)
  If dist < best Then
   best = dist
   newPos = (areaFar.Position - (thisFar.Position - thisNear.Position))
  End If
  ' A best of 0 means the form is already aligned and nothing is changed. Setting Location raises
  ' Move again, and that second pass then finds distance 0 and stops.
  If (best <= _distance) AndAlso (best > 0) Then
   If side = Alignment.AlignLeftSide Then
    target.Location = New System.Drawing.Point(newPos, thisTop)
   Else
    target.Location = New System.Drawing.Point(thisLeft, newPos)
   End If
  End If
 End Sub

 ''' <summary>
 ''' Only the right and bottom edges move here; the left and top stay fixed, and a new size is
 ''' computed so the moving edge lands on a target.
 ''' </summary>
 Private Sub AlignFormResize(ByVal target As System.Windows.Forms.Form, ByVal rect As Rectangle)
  Dim thisLeft As Integer = target.Location.X
  Dim thisTop As Integer = target.Location.Y
  Dim thisWidth As Integer
  Dim thisHeight As Integer
  With target.Size
   thisWidth = .Width
   thisHeight = .Height
  End With
  Dim thisRight As Span = New Span(thisLeft + thisWidth - 1, thisTop, thisTop + thisHeight - 1)
  Dim thisBottom As Span = New Span(thisTop + thisHeight - 1, thisLeft, thisLeft + thisWidth - 1)
  Dim areaRight As Span = New Span(rect.Width - 1, 0, rect.Height - 1)
  Dim areaBottom As Span = New Span(rect.Height - 1, 0, rect.Width - 1)
  Dim count As Integer = _form.MdiChildren.Length
  Dim newHeight As Integer = 0
  Dim newWidth As Integer = newHeight
  Dim distY As Integer = 0
  Dim distX As Integer = distY
  Dim bestY As Integer = _distance + 1
  Dim bestX As Integer = bestY
  Dim i As Integer = 0
  Do While i < count
   Dim other As System.Windows.Forms.Form = CType(_form.MdiChildren(i), System.Windows.Forms.Form)
   If (Not other Is target) AndAlso other.Visible Then
    Dim otherLeft As Integer = other.Location.X
    Dim otherTop As Integer = other.Location.Y
    Dim otherWidth As Integer = other.Size.Width
    Dim otherHeight As Integer = other.Size.Height
    ' The left and top sides sit one pixel before the other form, so snapping there leaves this
    ' form's edge just next to it. Example: thisLeft 50, width 145 (right edge 194), otherLeft
    ' 197 gives position 196 and distance 2, so newWidth = 196 - 50 + 1 = 147.
    Dim otherLeftSide As Span = New Span(otherLeft - 1, otherTop, otherTop + otherHeight - 1)
    Dim otherRightSide As Span = New Span(otherLeft + otherWidth - 1, otherTop, otherTop + otherHeight - 1)
    Dim otherTopSide As Span = New Span(otherTop - 1, otherLeft, otherLeft + otherWidth - 1)
    Dim otherBottomSide As Span = New Span(otherTop + otherHeight - 1, otherLeft, otherLeft + otherWidth - 1)
    distX = CalcDistance(otherLeftSide, thisRight)
    If distX < bestX Then
     bestX = distX
     newWidth = otherLeftSide.Position - thisLeft + 1
    End If
    distX = CalcDistance(otherRightSide, thisRight)
    If distX < bestX Then
     bestX = distX
     newWidth = otherRightSide.Position - thisLeft + 1
    End If
    distY = CalcDistance(otherTopSide, thisBottom)
    If distY < bestY Then
     bestY = distY
     newHeight = otherTopSide.Position - thisTop + 1
    End If
    distY = CalcDistance(otherBottomSide, thisBottom)
    If distY < bestY Then
     bestY = distY
     newHeight = otherBottomSide.Position - thisTop + 1
    End If
   End If
   i = i + 1
  Loop
  distX = CalcDistance(areaRight, thisRight)
  If distX < bestX Then
   bestX = distX
   newWidth = areaRight.Position - thisLeft + 1
  End If
  distY = CalcDistance(areaBottom, thisBottom)
  If distY < bestY Then
   bestY = distY
   newHeight = areaBottom.Position - thisTop + 1
  End If
  ' Width and height are judged separately, and a best of 0 leaves that dimension unchanged.
  ' Setting Size raises Resize again, and that pass finds the edge already aligned.
  If (bestX <= _distance) AndAlso (bestX > 0) Then
   target.Size = New System.Drawing.Size(newWidth, thisHeight)
  End If
  If (bestY <= _distance) AndAlso (bestY > 0) Then
   target.Size = New System.Drawing.Size(target.Size.Width, newHeight)
  End If
 End Sub

 '
 ' calculate distance between two sides
 '
 Private Function CalcDistance(ByVal span1 As Span, ByVal span2 As Span) As Integer
  Dim val As Integer = span1.Offset(span2)
  ' Returns Integer.MaxValue when the edges are farther apart than Distance, or when their
  ' extents on the other axis neither overlap nor touch (a gap of one pixel still counts).
  ' Example: 10..20 against 22..30 fails because 20 < 21, while 10..20 against 21..30 passes.
  If (val > _distance) OrElse (span1.Min > span2.Max + 1) OrElse (span1.Max < span2.Min - 1) Then
   Return Integer.MaxValue
  End If
  Return val
 End Function

#End Region

 ''' <summary>
 ''' A reference type, so changes made to Position, as AlignFormSnap does, change that instance
 ''' itself.
 ''' </summary>
 Private Class Span
  Public Position As Integer
  Public Min As Integer
  Public Max As Integer
  Public Sub New(ByVal _position As Integer, ByVal _min As Integer, ByVal _max As Integer)
   MyBase.New()
   Me.Position = _position
   Me.Min = _min
   Me.Max = _max
  End Sub
  Public Function Offset(ByVal other As Span) As Integer
   Return Math.Abs(other.Position - Position)
  End Function
 End Class

#Region "MDI client inquery"

 ''' <summary>
 ''' Returns the client rectangle of the MdiClient control, whose origin is 0,0. If Form is unset
 ''' or has no MdiClient the result is Rectangle.Empty, and the container's far edges then fall at
 ''' -1.
 ''' </summary>
 Private Function CalculateContentRectangle() As Rectangle
  Dim val As Rectangle = Rectangle.Empty
  If _form Is Nothing Then
   Return val
  End If
  Dim c As Control
  For Each c In _form.Controls
   ' If there were several MdiClient controls, the last one found would win.
   If TypeOf c Is MdiClient Then
    val = c.ClientRectangle
   End If
  Next
  Return val
 End Function

#End Region

End Class
