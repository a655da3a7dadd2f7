''' <summary>
''' Makes a picture box that can be resized from its edges and corners. It does this by overriding
''' how the control answers the Windows hit-test message, which asks what part of the window the
''' cursor is over. Points near an edge get the matching border code. Any other point is reported as
''' the caption.
''' </summary>
Public Class ResizablePictureBox
    Inherits PictureBox
    ''' <summary>
    ''' Values that represent the area on a window, returned 
    ''' from the WM_NCHITTEST message.
    ''' </summary>
    Public Enum HitTest
        [Error] = (-2)
        Transparent = (-1)
        NoWhere = 0
        Client = 1
        Caption = 2
        SysMenu = 3
        Size = 4
        GrowBox = 4
        Menu = 5
        HScroll = 6
        VScroll = 7
        MinButton = 8
        MaxButton = 9
        Left = 10
        Right = 11
        Top = 12
        TopLeft = 13
        TopRight = 14
        Bottom = 15
        BottomLeft = 16
        BottomRight = 17
        Border = 18
    End Enum

    Const WM_NCHITTEST As Integer = &H84

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first, but its answer to a hit test is always replaced below, so
        ' only this method's result reaches Windows.
        MyBase.WndProc(m)

        If (m.Msg = WM_NCHITTEST) Then
            ' Windows is requesting Border status
            Dim _borderSize As Size = SystemInformation.FrameBorderSize
            ' Translate the X and Y coordinates.
            Dim _clientPoint As Point
            ' The point is the low 32 bits, signed; ToInt32 overflows on a 64-bit process when Y is
            ' negative (a screen above the primary one).
            _clientPoint = PointToClient(New Point(CInt(m.LParam.ToInt64() << 32 >> 32)))
            ' This is the default answer. It is kept when the point falls in none of the edge
            ' bands checked next.
            m.Result = New IntPtr(HitTest.Caption)
            Dim _rect As Rectangle = DisplayRectangle
            ' The left and right bands are tested before the top and bottom ones. So in a corner,
            ' the side edge decides the first result and the 16-pixel check then refines it.
            If _clientPoint.X <= _borderSize.Width Then
                ' Left
                m.Result = New IntPtr(HitTest.Left)
                ' This is an example of the corner check. With a client height of 100, a point
                ' with Y at 90 gives 90 + 16 >= 100, so the result is BottomLeft rather than Left.
                If _clientPoint.Y <= 16 Then
                    ' Top/Left
                    m.Result = New IntPtr(HitTest.TopLeft)
                ElseIf _clientPoint.Y + 16 >= ClientRectangle.Height Then
                    ' Bottom/Left
                    m.Result = New IntPtr(HitTest.BottomLeft)
                End If
            ElseIf _clientPoint.X + _borderSize.Width >= _
                ClientRectangle.Width Then
                ' Right
                m.Result = New IntPtr(HitTest.Right)
                ' The right edge is hit when X plus the frame border width reaches the client
                ' width. For example, with a width of 200 and a border of 4, X at 197 is on the
                ' edge.
                If _clientPoint.Y <= 16 Then
                    ' Top/Right
                    m.Result = New IntPtr(HitTest.TopRight)
                ElseIf _clientPoint.Y + 16 >= ClientRectangle.Height Then
                    ' Bottom/Right
                    m.Result = New IntPtr(HitTest.BottomRight)
                End If
            ElseIf _clientPoint.Y <= _borderSize.Height Then
                ' Top
                m.Result = New IntPtr(HitTest.Top)
                ' Along the top band, a point within 16 pixels of either side counts as a corner.
                ' This mirrors the vertical check used in the side bands.
                If _clientPoint.X <= 16 Then
                    ' Top/Left
                    m.Result = New IntPtr(HitTest.TopLeft)
                ElseIf _clientPoint.X + 16 >= ClientRectangle.Width Then
                    ' Top/Right
                    m.Result = New IntPtr(HitTest.TopRight)
                End If
            ElseIf _clientPoint.Y + _borderSize.Height >= _
                ClientRectangle.Height Then
                ' Bottom
                m.Result = New IntPtr(HitTest.Bottom)
                ' Along the bottom band, the same 16-pixel horizontal check picks the bottom
                ' corners.
                If _clientPoint.X <= 16 Then
                    ' Bottom/Left
                    m.Result = New IntPtr(HitTest.BottomLeft)
                ElseIf _clientPoint.X + 16 >= ClientRectangle.Width Then
                    ' Bottom/Right
                    m.Result = New IntPtr(HitTest.BottomRight)
                End If
            End If
        End If
    End Sub
End Class
