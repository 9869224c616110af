''' <summary>
''' Sizes and places controls in percentages of the primary screen's working area, so the form
''' fills any screen. Every width, height and offset is a percentage of that area, not of the
''' parent, except the offsets of the link labels, which are percentages of their box.
''' </summary>
Public Class ControlLayoutHelper

    Private ReadOnly area As Rectangle = Screen.PrimaryScreen.WorkingArea

    Private Function ToPixels(ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double) As Rectangle
        Return New Rectangle(CInt(area.Width * x / 100), CInt(area.Height * y / 100), CInt(area.Width * w / 100), CInt(area.Height * h / 100))
    End Function

    ''' <summary>
    ''' Sizes and places the control within its parent; a form is placed on the working area.
    ''' </summary>
    Public Sub Set_Object(ByVal obj As Control, ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double)
        Dim bounds As Rectangle = ToPixels(w, h, x, y)
        If TypeOf obj Is Form Then bounds.Offset(area.Location)
        ' Anchored top left, so that a later resize of the parent does not move it again.
        obj.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        obj.Bounds = bounds
    End Sub

    ''' <summary>
    ''' Sizes and places the child of the given name within parent.
    ''' </summary>
    Public Sub Set_ChildObject(ByVal parent As Control, ByVal name As String, ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double)
        Set_Object(parent.Controls(name), w, h, x, y)
    End Sub

    ''' <summary>
    ''' Places parent within its own parent, then stacks its link labels below its caption in the
    ''' designer's top-to-bottom order: each childW wide and childH high, the first childX and
    ''' childY percent of the box's width and height from the top left of its display area.
    ''' </summary>
    Public Sub Set_Parent_n_ChildObject(ByVal parent As Control, ByVal w As Double, ByVal h As Double, ByVal x As Double, ByVal y As Double,
                                        ByVal childW As Double, ByVal childH As Double, ByVal childX As Double, ByVal childY As Double)
        Set_Object(parent, w, h, x, y)
        Dim link As Rectangle = ToPixels(childW, childH, 0, 0)
        link.Location = parent.DisplayRectangle.Location
        link.Offset(CInt(parent.Width * childX / 100), CInt(parent.Height * childY / 100))
        For Each lnk As LinkLabel In parent.Controls.OfType(Of LinkLabel)().OrderBy(Function(l) l.Top).ToList()
            lnk.AutoSize = False
            lnk.Bounds = link
            link.Offset(0, link.Height)
        Next
    End Sub
End Class
