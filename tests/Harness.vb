' Opens the sample windows as the menu does and drives them through their own handlers and controls.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Module Harness
    Private Const Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic

    ' The program runs from bin/, where its ..\sampledata paths resolve.
    Public Function Open(Of T As {Form, New})() As T
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.Directory.Exists(IO.Path.Combine(dir, "sampledata"))
            dir = IO.Path.GetDirectoryName(dir.TrimEnd(IO.Path.DirectorySeparatorChar))
        Loop
        Environment.CurrentDirectory = IO.Path.Combine(dir, "bin")
        Dim form As New T
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ' Calls one of the form's own (private) handlers.
    Public Function Handler(ByVal target As Object, ByVal name As String, ByVal ParamArray args() As Object) As Object
        Return target.GetType().GetMethod(name, Flags).Invoke(target, args)
    End Function

    Public Sub ClickButton(ByVal form As Form, ByVal toolBar As ToolBar, ByVal text As String)
        Dim button As ToolBarButton = toolBar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = text)
        GetType(ToolBar).GetMethod("OnButtonClick", Flags).Invoke(toolBar, New Object() {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ' Mouse input on a control, as Windows Forms raises it: "down", "move", "up", and "double", the second
    ' press and release of a double click.
    Public Sub Mouse(ByVal control As Control, ByVal kind As String, ByVal x As Integer, ByVal y As Integer, Optional ByVal button As MouseButtons = MouseButtons.Left)
        Dim e As New MouseEventArgs(button, If(kind = "double", 2, 1), x, y, 0)
        Dim raise = Sub(name As String, args As EventArgs) GetType(Control).GetMethod(name, Flags).Invoke(control, New Object() {args})
        If kind = "down" OrElse kind = "double" Then raise("OnMouseDown", e)
        If kind = "move" Then raise("OnMouseMove", e)
        If kind = "double" Then raise("OnDoubleClick", EventArgs.Empty) : raise("OnMouseDoubleClick", e)
        If kind = "up" Then raise("OnClick", EventArgs.Empty)
        If kind = "up" OrElse kind = "double" Then raise("OnMouseUp", e)
    End Sub

    Public Sub Drag(ByVal control As Control, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer)
        Mouse(control, "down", x1, y1)
        Mouse(control, "move", (x1 + x2) \ 2, (y1 + y2) \ 2)
        Mouse(control, "move", x2, y2)
        Mouse(control, "up", x2, y2)
    End Sub

    ' The canvas pixel of a world point on the map, and a drag between two world points.
    Public Function Px(ByVal map As Map, ByVal x As Double, ByVal y As Double) As Point
        Return Point.Round(map.ToCanvasCoordinate(x, y))
    End Function

    Public Sub DragWorld(ByVal map As Map, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Dim a As Point = Px(map, x1, y1), b As Point = Px(map, x2, y2)
        Drag(map, a.X, a.Y, b.X, b.Y)
    End Sub

    ' What the control shows on screen.
    Public Function Shot(ByVal control As Control) As Bitmap
        Dim image As New Bitmap(control.Width, control.Height)
        control.DrawToBitmap(image, New Rectangle(0, 0, control.Width, control.Height))
        Return image
    End Function

    Public Function CountColor(ByVal image As Bitmap, ByVal color As Color) As Integer
        Dim n As Integer
        For x As Integer = 0 To image.Width - 1 Step 2
            For y As Integer = 0 To image.Height - 1 Step 2
                If image.GetPixel(x, y).ToArgb() = color.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function
End Module
