''' <summary>
''' Covers the primary screen with a wallpaper image, taken from the INI list or from a large enough
''' clipboard image, and can cut a see-through hole in it. Holding Shift and dragging sets the
''' hole's corners, and releasing a key fixes its size. From then on, mouse moves carry the hole
''' along with the pointer. Timer2 calls Hole on each tick, which rebuilds the form's region from
''' PosS and PosE. Keys switch the wallpaper, hide the cursor or open other forms. On close, the
''' form picks the next WallFile according to svWallSelectType.
''' </summary>
Public Class frmMain
    ''' <summary>
    ''' While False, Hole removes any region, so the form covers the screen whole.
    ''' </summary>
    Dim ToukaFlg As Boolean
    ''' <summary>
    ''' 0 while the hole is being drawn and a left-drag moves its end corner; 1 once its size is
    ''' fixed and it follows the pointer.
    ''' </summary>
    Dim HoleMoveFlg As Byte
    Dim PosS As Point '穴を開ける始点
    Dim PosE As Point '穴を開ける終点
    ''' <summary>
    ''' Set on key release to PosE minus PosS, so MouseMove can keep the size.
    ''' </summary>
    Dim PosW As Point '穴を開ける幅
    Dim CursorDspFlg As Boolean 'カーソルが表示されているフラグ

    Public Sub New()
        InitializeComponent()
        ' Attached here because these handlers have no Handles clause.
        AddHandler Me.MouseMove, AddressOf frmMain_MouseMove
        AddHandler Me.MouseDown, AddressOf frmMain_MouseDown
    End Sub

    Private Sub frmMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Click
        ' Only while drawing; the next Timer2 tick then drops the region.
        If HoleMoveFlg = 0 Then ToukaFlg = False

    End Sub
    '閉じた
    Private Sub frmMain_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer2.Stop()
        frmStanby.Timer1.Start()

        ' For example, with type 2 and WallMax 3, a Rnd of 0.9 gives 2.7, which CByte rounds to 3,
        ' so every entry from 0 to WallMax can be chosen.
        Select Case CByte(My.Settings.svWallSelectType)
            Case 0
                WallCount = 0
            Case 1
                WallCount += 1
                If WallCount > WallMax Then WallCount = 0
                If WallCount >= 254 Then WallCount = 0
            Case 2
                Randomize()
                WallCount = CByte(WallMax * Rnd())
        End Select
        ' The entry is read from section WALL under the key LIST plus the count, e.g. LIST2.
        WallFile = GetINI("WALL", "LIST" & WallCount)  '壁紙のファイル名
        Call TasukuBar(1)
        Dispose()
        System.GC.Collect()
    End Sub
    '押した
    Private Sub frmMain_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Any key press puts the hole back in drawing mode; only KeyUp sets 1.
        HoleMoveFlg = 0
        On Error Resume Next
        Select Case e.KeyCode
            Case Keys.Escape
                Timer2.Stop()
                frmClose.Tag = 2
                frmClose.Show()

            Case Keys.Tab
                ' Dropping TopMost lets other windows come in front of the cover.
                Me.TopMost = False
                Me.TopLevel = True
                Call OpenApp(Me)

            Case Keys.Space
                ' It wraps to 0 after WallMax, like closing with type 1, but without the 254 cap.
                WallCount += 1
                If WallCount > WallMax Then WallCount = 0
                WallFile = GetINI("WALL", "LIST" & WallCount)  '壁紙のファイル名
                ' The replaced wallpaper is disposed, so it keeps no memory or file open.
                Dim oldImage As Image = Me.BackgroundImage
                Me.BackgroundImage = Bitmap.FromFile(WallFile.Replace("\", IO.Path.DirectorySeparatorChar))
                ' If FromFile failed, the old image is still shown and must not be disposed.
                If Me.BackgroundImage IsNot oldImage Then oldImage.Dispose()

            Case Keys.NumLock
                ' The flag starts False, so the first NumLock hides the cursor.
                If CursorDspFlg Then
                    Cursor.Show()
                Else
                    Cursor.Hide()
                End If
                CursorDspFlg = Not CursorDspFlg

            Case Keys.ShiftKey
                HoleMoveFlg = 0
                ' Holding Shift repeats KeyDown; returning here keeps frmPass from opening.
                Return
            Case Else
                If PassFlg Then
                    frmPass.Show()
                End If
        End Select

    End Sub
    '話した時
    Private Sub frmMain_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Any key release fixes the size; e.g. PosS (100,50) and PosE (300,200) give PosW
        ' (200,150).
        HoleMoveFlg = 1
        PosW.X = PosE.X - PosS.X
        PosW.Y = PosE.Y - PosS.Y
    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        On Error Resume Next
        ' Maximized alone leaves the cover unsized where no window manager answers (X).
        Me.Bounds = Screen.PrimaryScreen.Bounds

        Me.BackgroundImage = Bitmap.FromFile(WallFile.Replace("\", IO.Path.DirectorySeparatorChar))
        ' A clipboard image replaces the wallpaper only if it is at least the form's size; e.g.
        ' 1280x1024 on a 1920x1080 form is ignored.
        If clipflg Then
            If Clipboard.ContainsImage Then
                Dim cimg As Image = Clipboard.GetImage
                If cimg IsNot Nothing Then
                    If cimg.Height >= Me.Height And cimg.Width >= Me.Width Then
                        Me.BackgroundImage = cimg
                    End If
                End If
            End If
        End If
        Me.BringToFront()

    End Sub

    Private Sub frmMain_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

        ' Releasing with Shift ends the hole, so the next Hole call clears the region.
        If My.Computer.Keyboard.ShiftKeyDown Then
            Me.Region = New System.Drawing.Region
            Me.Region.Dispose()
            ToukaFlg = False
            HoleMoveFlg = 0
        Else
            ' Without Shift, the hole switches to following the pointer.
            HoleMoveFlg = 1
        End If
    End Sub

    Private Sub frmMain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If My.Computer.Keyboard.ShiftKeyDown Then
            ' Shift+press starts a new hole at the pointer; dragging sizes it.
            PosS = e.Location
            PosE = e.Location
            ToukaFlg = True
            HoleMoveFlg = 0
        ElseIf My.Settings.svWallClickChengeFlg Then
            ' クリックで壁紙を変更する: the same as the Space key.
            frmMain_KeyDown(Me, New KeyEventArgs(Keys.Space))
        End If
    End Sub

    Private Sub frmMain_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Outside a hole, moves change nothing.
        If Not ToukaFlg Then Exit Sub
        If HoleMoveFlg = 0 Then
            If e.Button = MouseButtons.Left Then PosE = e.Location
        Else
            ' The hole keeps its size and follows the pointer at its end corner.
            PosE = e.Location
            PosS = PosE - PosW
        End If
    End Sub

    ''' <summary>
    ''' The form's region is the whole form less the hole (1 an ellipse, 2 a square) while
    ''' ToukaFlg is set.
    ''' </summary>
    Private Sub Hole(ByVal HoleType As Byte)
        If Not ToukaFlg Then
            If Me.Region IsNot Nothing Then Me.Region = Nothing
            Exit Sub
        End If
        ' Min and Abs allow a drag in any direction; e.g. PosS (300,200) and PosE (100,50) give
        ' the rectangle (100,50,200,150).
        Dim rect As New Rectangle(Math.Min(PosS.X, PosE.X), Math.Min(PosS.Y, PosE.Y), Math.Abs(PosE.X - PosS.X), Math.Abs(PosE.Y - PosS.Y))
        Dim path As New Drawing2D.GraphicsPath
        If HoleType = 2 Then
            path.AddRectangle(rect)
        Else
            path.AddEllipse(rect)
        End If
        ' Built anew from the full form on each call, so an older hole does not remain.
        Dim rgn As New Region(New Rectangle(0, 0, Me.Width, Me.Height))
        rgn.Exclude(path)
        Me.Region = rgn
    End Sub

    Private Sub PictureBox1_Move(ByVal sender As Object, ByVal e As EventArgs)
        ' 透過設定: the box's bounds become the see-through area's.
        My.Settings.svLabelPos = PictureBox1.Location
        My.Settings.svLabelSize = PictureBox1.Size
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Each tick redraws the hole from the current points.
        Hole(HoleType)
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Label1.Visible = True
        ' Azure pixels are shown see-through.
        Me.TransparencyKey = Color.Azure
        Timer2.Start()

        If My.Settings.svAppKidou Then
            Me.TopMost = False
            Me.TopLevel = True
            Call OpenApp(Me)
        End If
        ' A resizable box is placed over Label1, and its moves and resizes are saved to the
        ' settings.
        If Me.Tag = 2 Then
            PictureBox1 = New ResizablePictureBox
            PictureBox1.SetBounds(Label1.Left, Label1.Top, Label1.Width, Label1.Height)
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            Me.Controls.Add(PictureBox1)
            PictureBox1.Image = My.Resources.PanicHoger
            PictureBox1.BringToFront()
            AddHandler PictureBox1.Move, AddressOf PictureBox1_Move
            AddHandler PictureBox1.Resize, AddressOf PictureBox1_Move
        End If
        frmStanby.Activate()

        System.GC.Collect()

    End Sub
End Class
