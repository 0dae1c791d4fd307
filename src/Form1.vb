' Previews a list of fractal figures on a 350×350 bitmap and, on request, rebuilds the chosen
' figure as vector shapes in the active document through the Corel VGCore object model reached via
' cdrApp. Choosing a list entry or moving a slider copies the setting into a label, raises one Is*
' flag and invalidates picCanvas. picCanvas_Paint then redraws only the flagged figure with a GDI+
' recursion and clears every flag. Each export button opens a command group, sets millimetre units
' and calls a Draw or DRA twin of the preview routine that creates curves, rectangles or line
' segments; most also show the progress window sized to a precomputed step count. The labels hold
' the parameters both paths read, the field jq counts created items into the progress bar, and
' each export handler ends in stopped, which is also reached through On Error.
Imports Corel.Interop
Imports Corel.Interop.VGCore


Public Class Form1
    ''' <summary>
    ''' The bitmap currently shown in picCanvas; each regeneration replaces it, and picCanvas_Paint
    ''' disposes the previous one once the new one is installed.
    ''' </summary>
    Private m_Bm As Bitmap
    ''' <summary>
    ''' Integer pen position for the preview Hilbert curve, so every step taken by DrawRelative is
    ''' rounded to whole pixels.
    ''' </summary>
    Private m_X As Integer
    Private m_Y As Integer
    ''' <summary>
    ''' Double pen position for HilbertDraw, kept unrounded so the document curve has exact steps;
    ''' Button3 resets it to the 17 mm margin before drawing.
    ''' </summary>
    Private m_XD As Double
    Private m_YD As Double
    ''' <summary>
    ''' Each flag asks the next Paint to regenerate one figure; slider and list handlers set them,
    ''' and picCanvas_Paint clears all of them at its end.
    ''' </summary>
    Private IsSerpCur As Boolean = False
    Private IsHilbCur As Boolean = False
    Private IsSerpTri As Boolean = False
    Private IsSerpCap As Boolean = False
    Private IsSpiralSquare As Boolean = False
    Private IsStar As Boolean = False
    Private IsHfract As Boolean = False
    Private IsTree As Boolean = False
    Private IsPolig As Boolean = False
    Private IsFern As Boolean = False
    Private IsPithTree As Boolean = False
    ''' <summary>
    ''' Progress window and bar shared by the exports; showProg configures and shows them, stopped
    ''' hides the window and zeroes the bar.
    ''' </summary>
    Dim frmProg As New Form
    Dim prg As New ProgressBar

    ''' <summary>
    ''' Sizes and shows the progress window and sets the bar's Maximum to maxpr. Callers pass the
    ''' number of jq increments their drawing routine makes, because setting Value above Maximum
    ''' throws, and the handler's On Error then jumps straight to stopped.
    ''' </summary>
    Sub showProg(ByVal maxpr As Integer, ByVal title As String)
        With frmProg
            .Width = 300
            .FormBorderStyle = FormBorderStyle.FixedToolWindow
            .Height = 65
            .StartPosition = FormStartPosition.CenterScreen
            .TopMost = True
            .Text = title
            .Show()
        End With

        With prg
            .Visible = True
            .Width = 270
            .Left = 10
            .Top = 10
            .Height = 20
            .Maximum = maxpr
        End With

        frmProg.Controls.Add(prg)
    End Sub

    ''' <summary>
    ''' Slider handlers follow one pattern: raise the figure's flag, mirror the slider value into
    ''' the label the drawing code reads, and invalidate so Paint redraws only that figure.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        IsSerpCur = True
        Label3.Text = TrackBar1.Value
        Me.picCanvas.Invalidate()
    End Sub

    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        IsHilbCur = True
        Label5.Text = TrackBar2.Value
        Me.picCanvas.Invalidate()
    End Sub


    ''' <summary>
    ''' Exports the Sierpinski curve: the depth in Label3 sets the step length, and SierpinskiDRA
    ''' builds one closed curve from it.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click
        Dim jq As Integer
        ' Any error jumps to L0, so stopped still closes the command group and hides the progress
        ' window.
        On Error GoTo L0
        cdrApp.Optimization = True
        ' Opens a command group named for the figure; stopped closes it after the shapes are
        ' created.
        cdrApp.ActiveDocument.BeginCommandGroup("Sierpinski curve")
        Cursor = Cursors.WaitCursor

        ' This local jq shadows the field of the same name and only sets the progress maximum. The
        ' total is 4^(depth+1): each Sierp*DRA at depth d makes 4·S(d−1)+3 moves with S(0)=0, and
        ' the top level adds four, so depth 2 gives 4·15+4 = 64.
        If TrackBar1.Value = 1 Then jq = 16
        If TrackBar1.Value = 2 Then jq = 64
        If TrackBar1.Value = 3 Then jq = 256
        If TrackBar1.Value = 4 Then jq = 1024
        If TrackBar1.Value = 5 Then jq = 4096
        If TrackBar1.Value = 6 Then jq = 16384
        showProg(jq, "Realization")
        prg.Value = 0

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Dim depth As Integer = Integer.Parse(Label3.Text)
        ' The step length halves with each extra level so the curve keeps about the same size:
        ' depth 1 gives 350/1/8 = 43.75 mm, depth 3 gives 350/4/8 = 10.9375 mm. Dist and dy are
        ' equal, so the curve is square.
        Dim Dist As Single = 350 / (2 ^ (depth - 1)) / 8
        Dim dy As Single = (350.0 / 2 ^ (depth - 1)) / 8
        SierpinskiDRA(depth, Dist, dy)
L0:
        stopped()
    End Sub

    ''' <summary>
    ''' Draws the closed Sierpinski curve into gr from (2·dx, dy). The four recursive sides A, B, C
    ''' and D are joined by diagonal moves, and x and y are passed by reference so each piece
    ''' continues where the previous one stopped.
    ''' </summary>
    Private Sub Sierpinski(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single)
        ' Draw the curve.
        Dim x As Single = 2 * dx
        Dim y As Single = dy
        SierpA(gr, depth, dx, dy, x, y)
        DrawRel(gr, x, y, dx, dy)
        SierpB(gr, depth, dx, dy, x, y)
        DrawRel(gr, x, y, -dx, dy)
        SierpC(gr, depth, dx, dy, x, y)
        DrawRel(gr, x, y, -dx, -dy)
        SierpD(gr, depth, dx, dy, x, y)
        DrawRel(gr, x, y, dx, -dy)
    End Sub
    ''' <summary>
    ''' Same traversal as Sierpinski, but every move appends a node to one SubPath, and the finished
    ''' Curve becomes a single shape on the active layer.
    ''' </summary>
    Private Sub SierpinskiDRA(ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single)
        ' Draw the curve.
        Dim x As Single = 2 * dx
        Dim y As Single = dy
        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
        ' The subpath starts at the pen position; because DrawRelDRA appends the position before
        ' moving, its first call adds this point a second time.
        Dim objSP As SubPath = cv.CreateSubPath(x, y)
        SierpADRA(depth, dx, dy, x, y, objSP)
        DrawRelDRA(x, y, dx, dy, objSP)
        SierpBDRA(depth, dx, dy, x, y, objSP)
        DrawRelDRA(x, y, -dx, dy, objSP)
        SierpCDRA(depth, dx, dy, x, y, objSP)
        DrawRelDRA(x, y, -dx, -dy, objSP)
        SierpDDRA(depth, dx, dy, x, y, objSP)
        DrawRelDRA(x, y, dx, -dy, objSP)
        ' The shape is created only after the whole path is built, so the document receives one
        ' curve holding every node.
        Dim objSh As Shape = cdrApp.ActiveLayer.CreateCurve(cv)
        ' Removes the duplicated starting node. The last move returns to the start, but that end
        ' point is never appended, so setting Closed supplies the final edge.
        objSh.Curve.Nodes.Item(1).Delete()
        objSh.Curve.Closed = True

    End Sub
    ''' <summary>
    ''' Side A: at depth 0 it does nothing; otherwise it recurses A, B, D, A one level lower with
    ''' connecting moves (dx,dy), (2dx,0) and (dx,−dy). At depth 1 its net displacement is (4dx,0);
    ''' B, C and D give (0,4dy), (−4dx,0) and (0,−4dy), which is why the four sides close the loop.
    ''' </summary>
    Private Sub SierpADRA(ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single, ByVal sp As SubPath)
        If depth > 0 Then
            ' depth is ByVal, so lowering it here affects only this call, and all four recursive
            ' calls run one level shallower.
            depth -= 1
            SierpADRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, dx, dy, sp)
            SierpBDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, 2 * dx, 0, sp)
            SierpDDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, dx, -dy, sp)
            SierpADRA(depth, dx, dy, x, y, sp)
        End If
    End Sub

    ''' <summary>
    ''' Preview twin of SierpADRA with the same move sequence, drawing each move as a GDI+ line
    ''' instead of appending a node.
    ''' </summary>
    Private Sub SierpA(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single)
        If depth > 0 Then
            depth -= 1
            SierpA(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, dx, dy)
            SierpB(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, 2 * dx, 0)
            SierpD(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, dx, -dy)
            SierpA(gr, depth, dx, dy, x, y)
        End If
    End Sub
    ''' <summary>
    ''' Side B: recursion order B, C, A, B with connecting moves (−dx,dy), (0,2dy) and (dx,dy).
    ''' </summary>
    Private Sub SierpBDRA(ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single, ByVal sp As SubPath)
        If depth > 0 Then
            depth -= 1
            SierpBDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, -dx, dy, sp)
            SierpCDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, 0, 2 * dy, sp)
            SierpADRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, dx, dy, sp)
            SierpBDRA(depth, dx, dy, x, y, sp)
        End If

    End Sub
    ''' <summary>
    ''' Preview twin of SierpBDRA with the same moves, so picture and exported curve follow the same
    ''' path.
    ''' </summary>
    Private Sub SierpB(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single)
        If depth > 0 Then
            depth -= 1
            SierpB(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, -dx, dy)
            SierpC(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, 0, 2 * dy)
            SierpA(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, dx, dy)
            SierpB(gr, depth, dx, dy, x, y)
        End If

    End Sub
    ''' <summary>
    ''' Side C: recursion order C, D, B, C with connecting moves (−dx,−dy), (−2dx,0) and (−dx,dy).
    ''' </summary>
    Private Sub SierpCDRA(ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single, ByVal sp As SubPath)
        If depth > 0 Then
            depth -= 1
            SierpCDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, -dx, -dy, sp)
            SierpDDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, -2 * dx, 0, sp)
            SierpBDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, -dx, dy, sp)
            SierpCDRA(depth, dx, dy, x, y, sp)
        End If
    End Sub
    ''' <summary>
    ''' Preview twin of SierpCDRA.
    ''' </summary>
    Private Sub SierpC(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single)
        If depth > 0 Then
            depth -= 1
            SierpC(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, -dx, -dy)
            SierpD(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, -2 * dx, 0)
            SierpB(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, -dx, dy)
            SierpC(gr, depth, dx, dy, x, y)
        End If
    End Sub
    ''' <summary>
    ''' Side D: recursion order D, A, C, D with connecting moves (dx,−dy), (0,−2dy) and (−dx,−dy).
    ''' </summary>
    Private Sub SierpDDRA(ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single, ByVal sp As SubPath)
        If depth > 0 Then
            depth -= 1
            SierpDDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, dx, -dy, sp)
            SierpADRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, 0, -2 * dy, sp)
            SierpCDRA(depth, dx, dy, x, y, sp)
            DrawRelDRA(x, y, -dx, -dy, sp)
            SierpDDRA(depth, dx, dy, x, y, sp)
        End If

    End Sub
    ''' <summary>
    ''' Preview twin of SierpDDRA.
    ''' </summary>
    Private Sub SierpD(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Single, ByVal dy As Single, ByRef x As Single, ByRef y As Single)
        If depth > 0 Then
            depth -= 1
            SierpD(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, dx, -dy)
            SierpA(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, 0, -2 * dy)
            SierpC(gr, depth, dx, dy, x, y)
            DrawRel(gr, x, y, -dx, -dy)
            SierpD(gr, depth, dx, dy, x, y)
        End If

    End Sub
    ''' <summary>
    ''' Appends the current pen position as a node and only then advances the pen, so nodes trail
    ''' the pen by one move. It also writes the shared counter jq into the progress bar, one step
    ''' per move.
    ''' </summary>
    Private Sub DrawRelDRA(ByRef x As Single, ByRef y As Single, ByVal dx As Single, ByVal dy As Single, ByVal sp As SubPath)
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        sp.AppendLineSegment(x, y, 0)
        x += dx
        y += dy
        prg.Value = jq
        jq = jq + 1
    End Sub
    ''' <summary>
    ''' Running count of created nodes or shapes, written to prg.Value by the Draw helpers; stopped
    ''' resets it to 0, and several handlers zero it too. Handlers that declare their own local jq
    ''' use that one only as the progress maximum.
    ''' </summary>
    Dim jq As Integer = 0

    ''' <summary>
    ''' Draws one line from the pen to pen + (dx,dy) and moves the pen there through the ByRef
    ''' arguments.
    ''' </summary>
    Private Sub DrawRel(ByVal gr As Graphics, ByRef x As Single, ByRef y As Single, ByVal dx As Single, ByVal dy As Single)
        gr.DrawLine(Pens.Black, x, y, x + dx, y + dy)
        x += dx
        y += dy
    End Sub

    ''' <summary>
    ''' Regenerates only the flagged figures: each flagged branch makes a fresh 350×350 bitmap,
    ''' installs it in picCanvas and draws into it with GDI+. Afterwards all flags are cleared, so
    ''' ordinary repaints just show the stored image.
    ''' </summary>
    Private Sub picCanvas_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles picCanvas.Paint
        Me.Cursor = Cursors.WaitCursor
        ' Keeps the old bitmap so it can be disposed after a new one replaces it.
        Dim shown As Bitmap = m_Bm
        Dim depth As Integer
        If IsSerpCur = True Then
            depth = Integer.Parse(Label3.Text)
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            ' Assigning Image invalidates the box, so the bitmap drawn below appears on the
            ' following paint, which finds every flag cleared and draws nothing new.
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            ' Same step formula as btnGo, here in pixels.
            Dim dx As Single = (350.0 / 2 ^ (depth - 1)) / 8
            Dim dy As Single = (350.0 / 2 ^ (depth - 1)) / 8
            Sierpinski(gr, depth, dx, dy)
            gr.Dispose()
        End If
        If IsHilbCur = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            Dim depth2 As Integer = Integer.Parse(Label5.Text)
            gr.Clear(picCanvas.BackColor)
            ' A 17-pixel margin on each side leaves 316 for the curve. A depth-n Hilbert curve
            ' spans 2^n − 1 steps per side, so depth 2 gives 316/3 ≈ 105.33 per step.
            Dim width As Double = 350 - 34
            Dim dx As Double = width / (2 ^ depth2 - 1)
            ' Because m_X is an Integer, the pen moves 17 + 105.33 → 122, then 122 + 105.33 → 227
            ' instead of 227.67, so the preview can drift slightly from the document curve.
            m_X = 17
            m_Y = 17
            ' Starts with a horizontal step dx and a vertical step 0; Hilbert swaps and negates
            ' these to orient each sub-curve.
            Hilbert(gr, depth2, dx, 0)
            gr.Dispose()
        End If
        If IsSerpTri = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            Dim depthTri As Integer = Integer.Parse(Label8.Text)
            gr.Clear(picCanvas.BackColor)
            ' Apex at the top and base near the bottom in screen coordinates; Button4 uses the
            ' same corners with the y values swapped.
            Dim x1 As Integer = 175, y1 As Integer = 64, x2 As Integer = 340, y2 As Integer = 340, x3 As Integer = 10, y3 As Integer = 340
            gr.DrawLine(Pens.Black, x1, y1, x2, y2)
            gr.DrawLine(Pens.Black, x2, y2, x3, y3)
            gr.DrawLine(Pens.Black, x3, y3, x1, y1)
            ' The outline is drawn here because SerpTri draws only the midpoint triangles inside
            ' it.
            SerpTri(gr, x1, y1, x2, y2, x3, y3, depthTri)
            gr.Dispose()
        End If
        If IsSerpCap = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            Dim depthCap As Integer = Integer.Parse(Label11.Text)
            ' The outer square is drawn here; serpcap draws only the removed middle squares.
            gr.DrawRectangle(Pens.Black, 0, 0, 350, 350)
            serpcap(gr, 0, 0, 350, 350, depthCap)
            gr.Dispose()
        End If
        If IsSpiralSquare = True Then
            ' end_ is the radius at which the spiral stops, and angl is the rotation between
            ' successive squares, converted from the degrees in Label18.
            Dim end_ As Integer = Integer.Parse(Label15.Text)
            Dim beg_ As Integer = 240
            Dim angl As Double = Label18.Text * Math.PI / 180
            Dim rr As Double = beg_
            Dim an As Double = 0

            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            ' Do … Loop While draws at least one square, even when end_ is 240 or more.
            Do
                Call SpiralSquare(gr, rr, an)
                an = an + angl
                ' Each new square is rotated by angl with its corners on the previous square's
                ' sides. In the triangle centre–old corner–new corner, the angle at the old corner
                ' is 45° and the angle at the centre is angl, so by the law of sines r' =
                ' r·sin45°/sin(135° − angl). For angl = 10° that is 240·0.7071/0.8192 ≈ 207.2.
                rr = rr * Math.Sin(45 * Math.PI / 180) / Math.Sin(Math.PI - Math.PI / 4 - angl)
            Loop While rr > end_
            gr.Dispose()
        End If

        If IsStar = True Then
            Dim i As Integer
            ' 1280 is five times 4^4, so the longest stroke (Mn = 1) occurs at i = 0, 256, 512,
            ' 768, 1024 and, in this loop, 1280.
            Dim maxi As Integer = 1280
            Dim r As Double = Label13.Text
            Dim s As Double = 300
            ' Turning 144° after each stroke means five equal strokes close a pentagram; Mn varies
            ' the stroke lengths.
            Dim dc As Double = Math.PI * 4 / 5
            Dim n As Double = 4
            Dim f As Double = 0
            Dim x1, x2 As Double
            x1 = 155
            Dim y1 As Double = 325
            Dim y2 As Double
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            ' This preview loop includes i = maxi, one stroke more than Button5 appends.
            For i = 0 To maxi
                ' Mn is called for each coordinate with the same arguments, so x and y get the
                ' same scale factor.
                x2 = x1 + Math.Sin(f) * s * Mn(i, n, r)
                y2 = y1 - Math.Cos(f) * s * Mn(i, n, r)
                gr.DrawLine(Pens.Black, CSng(x1), CSng(y1), CSng(x2), CSng(y2))
                x1 = x2
                y1 = y2
                f = f + dc
            Next

            gr.Dispose()
        End If


        If IsHfract = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            ' Starts at the canvas centre with 176, which Fractal halves before drawing, so the
            ' first bar reaches 88 pixels each way.
            Fractal(gr, 175, 175, 176)
            gr.Dispose()
        End If

        If IsTree = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm

            gr.Clear(picCanvas.BackColor)
            ' Three trunks from (175,200) at 90°, 330° and 210° are 120° apart, which gives the
            ' figure its threefold symmetry.
            Tree(gr, 175, 200, 250, Math.PI / 2)
            Tree(gr, 175, 200, 250, Math.PI / 2 + Math.PI * 4 / 3)
            Tree(gr, 175, 200, 250, -Math.PI * 5 / 6)
            gr.Dispose()
        End If

        If IsPolig = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)


            ' Label21 is the recursion depth, passed as a Byte; polygon reads the corner count
            ' itself from Label7.
            Dim i As Integer = Label21.Text
            ' 220 is the diameter of the vertex circle, since polygon places vertices s/2 from the
            ' centre.
            polygon(gr, 175, 175, 220, CByte(i))
            gr.Dispose()
        End If

        If IsFern = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)


            ' The 100-pixel fern trunk grows upward from the bottom middle; Papor stops once a
            ' branch is shorter than Label23.
            Papor(gr, 175, 340, 100, Math.PI / 2)
            gr.Dispose()
        End If

        If IsPithTree = True Then
            m_Bm = New Bitmap(350, 350)
            Dim gr As Graphics = Graphics.FromImage(m_Bm)
            picCanvas.Image = m_Bm
            gr.Clear(picCanvas.BackColor)
            ' Unchecked draws the line tree with the adjustable right-hand angle. Checked draws
            ' the square-based tree, which starts with a 65-pixel square placed 33 pixels left of
            ' centre and uses fixed 45° turns.
            If CheckBox1.Checked = False Then
                DrawPithTree(gr, 175, 340, 130, Math.PI / 2)
            Else
                DrawPithTreeRec(gr, 175 - 33, 340, 130 / 2, 0)
            End If

            gr.Dispose()
        End If

        ' Disposes the previous bitmap only when a branch replaced it; if no flag was set, m_Bm is
        ' still the displayed image and must stay alive.
        If m_Bm IsNot shown Then shown?.Dispose()
        Me.Cursor = Cursors.Default
        ' Clearing the flags makes later repaints, such as after a resize, reuse the stored bitmap
        ' instead of recomputing it.
        IsSerpCur = False
        IsHilbCur = False
        IsSerpTri = False
        IsSerpCap = False
        IsSpiralSquare = False
        IsStar = False
        IsHfract = False
        IsTree = False
        IsPolig = False
        IsFern = False
        IsPithTree = False
    End Sub
    ''' <summary>
    ''' Outlines a square of side l with base corner (x1,y1) and base direction u. Screen y grows
    ''' downward, so the other corners lie +l along u, l√2 along u+45° and +l along u+90°. For u = 0
    ''' the corners are (x1,y1), (x1+l,y1), (x1+l,y1−l) and (x1,y1−l).
    ''' </summary>
    Private Sub LineTo1tRec(ByVal gr As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal l As Double, ByVal u As Double)
        Dim x2 As Integer = x1 + l * Math.Cos(u)
        Dim y2 As Integer = y1 - l * Math.Sin(u)
        Dim x3 As Integer = x1 + l * Math.Sqrt(2) * Math.Cos(u + Math.PI / 4)
        Dim y3 As Integer = y1 - l * Math.Sqrt(2) * Math.Sin(u + Math.PI / 4)
        Dim x4 As Integer = x1 + l * Math.Cos(u + Math.PI / 2)
        Dim y4 As Integer = y1 - l * Math.Sin(u + Math.PI / 2)


        gr.DrawLine(Pens.Black, x1, y1, x2, y2)
        gr.DrawLine(Pens.Black, x2, y2, x3, y3)
        gr.DrawLine(Pens.Black, x3, y3, x4, y4)
        gr.DrawLine(Pens.Black, x4, y4, x1, y1)

    End Sub
    ''' <summary>
    ''' Document twin of LineTo1tRec: builds the same four corners in Double as one closed curve,
    ''' adds it to sr for the caller's flip and advances jq once per square.
    ''' </summary>
    Private Sub LineTo1tRecDraw(ByVal x1 As Double, ByVal y1 As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        Dim x2 As Double = x1 + l * Math.Cos(u)
        Dim y2 As Double = y1 - l * Math.Sin(u)
        Dim x3 As Double = x1 + l * Math.Sqrt(2) * Math.Cos(u + Math.PI / 4)
        Dim y3 As Double = y1 - l * Math.Sqrt(2) * Math.Sin(u + Math.PI / 4)
        Dim x4 As Double = x1 + l * Math.Cos(u + Math.PI / 2)
        Dim y4 As Double = y1 - l * Math.Sin(u + Math.PI / 2)
        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
        Dim objSP As SubPath = cv.CreateSubPath(x1, y1)
        objSP.AppendLineSegment(x2, y2)
        objSP.AppendLineSegment(x3, y3)
        objSP.AppendLineSegment(x4, y4)
        Dim objSh As Shape = cdrApp.ActiveLayer.CreateCurve(cv)
        objSh.Curve.Closed = True
        sr.Add(objSh)
        prg.Value = jq
        jq = jq + 1

    End Sub
    ''' <summary>
    ''' Square-based Pythagoras tree for the document: a square of side l, then two children of side
    ''' l/√2 turned +45° and −45°, until l is no longer above Label29. From 65 with a limit of 8 the
    ''' sides run 65, 45.96, 32.5, 22.98, 16.25, 11.49 and 8.13, which is seven levels and 2^7 − 1 =
    ''' 127 squares, the value Button8 uses.
    ''' </summary>
    Private Sub DrawPithTreeRecDraw(ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        Dim n As Double = Me.Label29.Text
        If l > n Then
            LineTo1tRecDraw(x, y, l, u, sr)
            ' The left child starts at the square's fourth corner (x − l·sin u, y − l·cos u),
            ' which is the top-left corner for u = 0.
            DrawPithTreeRecDraw(x - l * Math.Sin(u), y - l * Math.Cos(u), l / Math.Sqrt(2), u + Math.PI / 4, sr)
            ' The right child starts at the apex of the right isosceles triangle on top of the
            ' square, l/√2 from the fourth corner along u + 45°, and turns the other way.
            DrawPithTreeRecDraw(x - l * Math.Sin(u) + l / Math.Sqrt(2) * Math.Cos(u + Math.PI / 4), y - l * Math.Cos(u) - l / Math.Sqrt(2) * Math.Sin(u + Math.PI / 4), l / Math.Sqrt(2), u - Math.PI / 4, sr)
        End If
    End Sub

    ''' <summary>
    ''' Preview twin of DrawPithTreeRecDraw; x and y are Integer, so each child's start corner is
    ''' rounded to whole pixels.
    ''' </summary>
    Private Sub DrawPithTreeRec(ByVal gr As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal l As Double, ByVal u As Double)
        Dim n As Double = Me.Label29.Text
        If l > n Then
            LineTo1tRec(gr, x, y, l, u)
            DrawPithTreeRec(gr, x - l * Math.Sin(u), y - l * Math.Cos(u), l / Math.Sqrt(2), u + Math.PI / 4)
            DrawPithTreeRec(gr, x - l * Math.Sin(u) + l / Math.Sqrt(2) * Math.Cos(u + Math.PI / 4), y - l * Math.Cos(u) - l / Math.Sqrt(2) * Math.Sin(u + Math.PI / 4), l / Math.Sqrt(2), u - Math.PI / 4)
        End If
    End Sub

    ''' <summary>
    ''' Line Pythagoras tree: the length is first multiplied by 0.7071 and drawn, and its end
    ''' becomes the fork for one branch turned +45° and one turned by −Label31 degrees. From 130
    ''' with limit 8 the drawn lengths run from 91.9 down to 5.7, which is nine levels and 2^9 − 1 =
    ''' 511 segments, the count Button8 uses.
    ''' </summary>
    Private Sub DrawPithTree(ByVal gr As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal l As Double, ByVal u As Double)

        Dim n As Double = Me.Label29.Text
        Dim uGraded As Double = Me.Label31.Text * Math.PI / 180
        ' Uses >=, so an incoming length equal to the limit still draws; the square variant uses >
        ' instead.
        If l >= n Then
            l *= 0.7071
            LineTo1(gr, x, y, l, u)
            ' x and y are Integer parameters, so the fork point is rounded before the children
            ' start there.
            x = x + l * Math.Cos(u)
            y = y - l * Math.Sin(u)

            DrawPithTree(gr, x, y, l, u + Math.PI / 4)
            DrawPithTree(gr, x, y, l, u - uGraded)
        End If
    End Sub

    ''' <summary>
    ''' Document twin of DrawPithTree with Double coordinates; each segment becomes a line shape
    ''' collected in sr.
    ''' </summary>
    Private Sub DrawPithTreeDra(ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        Dim n As Double = Me.Label29.Text
        Dim uGraded As Double = Me.Label31.Text * Math.PI / 180
        If l >= n Then
            l *= 0.7071
            LineTo1Draw(x, y, l, u, sr)
            x = x + l * Math.Cos(u)
            y = y - l * Math.Sin(u)
            DrawPithTreeDra(x, y, l, u + Math.PI / 4, sr)
            DrawPithTreeDra(x, y, l, u - uGraded, sr)
        End If
    End Sub

    ''' <summary>
    ''' Exports the Pythagoras tree in the form CheckBox1 selects, gathering the shapes in sr so
    ''' they can be flipped together at the end.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim jq As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Ternary tree")
        Cursor = Cursors.WaitCursor

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        ' создание объекта ShapeRange 
        Dim sr As New ShapeRange

        ' The progress maxima are 2^levels − 1 for the limit in Label29. The line tree needs more
        ' levels than the square tree because it starts from 130 rather than 65; for example,
        ' limit 2 gives 13 levels and 8191 for the line tree.
        If CheckBox1.Checked = False Then
            If Label29.Text = 8 Then jq = 511
            If Label29.Text = 5 Then jq = 1023
            If Label29.Text = 3 Then jq = 2047
            If Label29.Text = 2 Then jq = 8191
        Else
            If Label29.Text = 8 Then jq = 127
            If Label29.Text = 5 Then jq = 255
            If Label29.Text = 3 Then jq = 511
            If Label29.Text = 2 Then jq = 2047
        End If
        showProg(jq, "Realization")
        prg.Value = 0

        If CheckBox1.Checked = False Then
            DrawPithTreeDra(350 / 2, 340, 130, Math.PI / 2, sr)
        Else
            DrawPithTreeRecDraw(350 / 2 - 33, 340, 130 / 2, 0, sr)
        End If
        ' The tree is computed with the preview's y-down arithmetic; a vertical flip of the whole
        ' range mirrors it back, just as Button4 mirrors its triangle by swapping y values.
        sr.Flip(cdrFlipAxes.cdrFlipVertical)
L0:
        stopped()
    End Sub

    ''' <summary>
    ''' Document twin of SerpTri: each call with dph &gt; 0 creates one closed triangle through the
    ''' edge midpoints, advances jq and recurses into the three corner triangles. Depth d therefore
    ''' makes (3^d − 1)/2 triangles, for example 13 at depth 3.
    ''' </summary>
    Private Sub SerpTriDraw(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal x3 As Double, ByVal y3 As Double, ByVal dph As Integer)
        If dph > 0 Then

            cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
            Dim x12 As Double = (x1 + x3) / 2
            Dim y12 As Double = (y3 + y1) / 2
            Dim x23 As Double = (x1 + x2) / 2
            Dim y23 As Double = (y1 + y2) / 2
            Dim x34 As Double = (x3 + x2) / 2
            Dim y34 As Double = (y3 + y2) / 2
            Dim cv As Curve
            cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)

            Dim objSP As SubPath = cv.CreateSubPath(x12, y12)
            objSP.AppendLineSegment(x23, y23)
            objSP.AppendLineSegment(x34, y34)
            objSP.AppendLineSegment(x12, y12)
            Dim objSh As Shape = cdrApp.ActiveLayer.CreateCurve(cv)
            prg.Value = jq
            jq = jq + 1
            objSh.Curve.Closed = True

            ' Each of the three calls keeps one original corner and uses midpoints for the other
            ' two, which leaves the middle triangle empty.
            SerpTriDraw(x1, y1, x23, y23, x12, y12, dph - 1)
            SerpTriDraw(x12, y12, x34, y34, x3, y3, dph - 1)
            SerpTriDraw(x23, y23, x2, y2, x34, y34, dph - 1)


        End If
    End Sub

    ''' <summary>
    ''' Preview version of SerpTriDraw; Integer midpoints round to whole pixels, for example (175 +
    ''' 10)/2 = 92.5 becomes 92.
    ''' </summary>
    Private Sub SerpTri(ByVal gr As Graphics, ByVal x1 As Integer, ByVal y1 As Integer, ByVal x2 As Integer, ByVal y2 As Integer, ByVal x3 As Integer, ByVal y3 As Integer, ByVal dph As Integer)
        If dph > 0 Then
            Dim x12 As Integer = (x1 + x3) / 2
            Dim y12 As Integer = (y3 + y1) / 2
            Dim x23 As Integer = (x1 + x2) / 2
            Dim y23 As Integer = (y1 + y2) / 2
            Dim x34 As Integer = (x3 + x2) / 2
            Dim y34 As Integer = (y3 + y2) / 2
            Dim pt() As System.Drawing.Point
            Dim p1 As New System.Drawing.Point(x12, y12)
            Dim p2 As New System.Drawing.Point(x23, y23)
            Dim p3 As New System.Drawing.Point(x34, y34)
            pt = {p1, p2, p3}
            gr.DrawPolygon(Pens.Black, pt)
            SerpTri(gr, x1, y1, x23, y23, x12, y12, dph - 1)
            SerpTri(gr, x12, y12, x34, y34, x3, y3, dph - 1)
            SerpTri(gr, x23, y23, x2, y2, x34, y34, dph - 1)

        End If
    End Sub


    ''' <summary>
    ''' Shows only the group box for the chosen figure, refreshes its parameter labels from the
    ''' sliders, raises its flag and invalidates the canvas so the preview is regenerated.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Is compares references. It matches because SelectedItem is the very literal added in
        ' Form1_Load and identical literals are interned, so any entry's text must be changed in
        ' both places.
        If ListBox1.SelectedItem Is "Sierpinski curve" Then
            Label3.Text = TrackBar1.Value
            GroupBox1.Visible = True
            GroupBox3.Visible = False

            GroupBox4.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False

            IsSerpCur = True
            Me.picCanvas.Invalidate()
        End If


        If ListBox1.SelectedItem Is "Hilbert curve" Then


            Label5.Text = TrackBar2.Value

            GroupBox3.Visible = True

            GroupBox1.Visible = False
            GroupBox4.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False


            IsHilbCur = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Sierpinski triangle" Then


            Label8.Text = TrackBar3.Value

            GroupBox4.Visible = True
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            IsSerpTri = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Sierpinski carpet" Then


            Label11.Text = TrackBar4.Value

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = True
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            IsSerpCap = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Spiral square" Then


            Label15.Text = TrackBar8.Value
            Label18.Text = TrackBar9.Value
            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = True
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            IsSpiralSquare = True
            Me.picCanvas.Invalidate()
        End If
        If ListBox1.SelectedItem Is "Star fractal" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = True
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            ' The star ratio is the slider value in thousandths, so 400 becomes 0.4.
            Label13.Text = TrackBar7.Value / 1000
            IsStar = True
            Me.picCanvas.Invalidate()
        End If
        If ListBox1.SelectedItem Is "H fractal" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = True
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            ' The H fractal limit is a power of two, 2^TrackBar5, so a slider value of 5 gives 32.
            Label4.Text = 2 ^ TrackBar5.Value

            IsHfract = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Ternary tree" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = True
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            ' The ternary tree limit is likewise 2^TrackBar10, for example 16 for a slider value
            ' of 4.
            Label19.Text = 2 ^ TrackBar10.Value
            IsTree = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Polygons fractal" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = True
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            Label7.Text = TrackBar6.Value
            Label21.Text = TrackBar11.Value
            IsPolig = True
            Me.picCanvas.Invalidate()
        End If

        If ListBox1.SelectedItem Is "Fern" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = True
            GroupBox11.Visible = False
            GroupBox12.Visible = False
            ' The fern limit is in tenths, so a slider value of 7 gives 0.7.
            Label23.Text = TrackBar12.Value / 10
            IsFern = True
            Me.picCanvas.Invalidate()
        End If


        If ListBox1.SelectedItem Is "Pythagoras tree" Then

            GroupBox4.Visible = False
            GroupBox3.Visible = False
            GroupBox1.Visible = False

            GroupBox2.Visible = False
            GroupBox8.Visible = False
            GroupBox7.Visible = False
            GroupBox5.Visible = False
            GroupBox9.Visible = False
            GroupBox6.Visible = False
            GroupBox10.Visible = False
            GroupBox11.Visible = False
            GroupBox12.Visible = True

            IsPithTree = True
            Me.picCanvas.Invalidate()
        End If

    End Sub

    ''' <summary>
    ''' Recursive Hilbert curve: between three connecting steps it draws four sub-curves one level
    ''' lower, with (dx,dy) swapped for the first and swapped and negated for the last, which
    ''' reflects those two across the diagonals. Depth n draws 4^n − 1 steps, for example 15 at
    ''' depth 2.
    ''' </summary>
    Private Sub Hilbert(ByVal gr As Graphics, ByVal depth As Integer, ByVal dx As Double, ByVal dy As Double)
        If depth > 1 Then Hilbert(gr, depth - 1, dy, dx)
        DrawRelative(gr, dx, dy)
        If depth > 1 Then Hilbert(gr, depth - 1, dx, dy)
        DrawRelative(gr, dy, dx)
        If depth > 1 Then Hilbert(gr, depth - 1, dx, dy)
        DrawRelative(gr, -dx, -dy)
        If depth > 1 Then Hilbert(gr, depth - 1, -dy, -dx)
    End Sub

    ''' <summary>
    ''' Draws from the Integer pen to the pen plus (dx,dy); the += on the Integer fields rounds the
    ''' new position.
    ''' </summary>
    Private Sub DrawRelative(ByVal gr As Graphics, ByVal dx As Double, ByVal dy As Double)
        gr.DrawLine(Pens.Black, m_X, m_Y, CSng(m_X + dx), CSng(m_Y + dy))
        m_X += dx
        m_Y += dy
    End Sub


    Private Sub TrackBar3_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar3.Scroll
        IsSerpTri = True
        Label8.Text = TrackBar3.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the Sierpinski triangle as an outer closed triangle followed by SerpTriDraw's inner
    ''' triangles.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim jq As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Sierpinski triangle")
        Cursor = Cursors.WaitCursor

        ' The maxima are (3^d − 1)/2 + 1. SerpTriDraw advances jq once per inner triangle, so
        ' depth 3 reaches 13 against a maximum of 14; the outer triangle is not counted.
        If TrackBar3.Value = 1 Then jq = 2
        If TrackBar3.Value = 2 Then jq = 5
        If TrackBar3.Value = 3 Then jq = 14
        If TrackBar3.Value = 4 Then jq = 41
        If TrackBar3.Value = 5 Then jq = 122
        If TrackBar3.Value = 6 Then jq = 365
        showProg(jq, "Realization")
        prg.Value = 0

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Dim depth As Integer = CInt(Label8.Text)

        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
        ' Same corners as the preview with the y values 64 and 340 swapped, which mirrors the
        ' triangle vertically.
        Dim x1 As Integer = 175, y1 As Integer = 340, x2 As Integer = 340, y2 As Integer = 64, x3 As Integer = 10, y3 As Integer = 64
        Dim objSP As SubPath = cv.CreateSubPath(x1, y1)
        objSP.AppendLineSegment(x2, y2)
        objSP.AppendLineSegment(x3, y3)
        objSP.AppendLineSegment(x1, y1)
        Dim objSh As Shape = cdrApp.ActiveLayer.CreateCurve(cv)

        objSh.Curve.Closed = True


        SerpTriDraw(x1, y1, x2, y2, x3, y3, depth)

L0:
        stopped()
    End Sub

    ''' <summary>
    ''' Exports the Hilbert curve as one open curve that HilbertDraw builds node by node from the 17
    ''' mm corner.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        picCanvas.Image = m_Bm
        Dim depth2 As Integer = Integer.Parse(Label5.Text)
        Me.Cursor = Cursors.WaitCursor
        Dim width As Double = 350 - 34
        ' Same step rule as the preview: 316/(2^depth − 1).
        Dim dx As Double = width / (2 ^ depth2 - 1)
        m_XD = 17
        m_YD = 17

        Dim cnt As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Hilbert")
        Cursor = Cursors.WaitCursor
        ' cnt is 4^depth − 1, one per DrawRelativeDraw step.
        If TrackBar2.Value = 1 Then cnt = 3
        If TrackBar2.Value = 2 Then cnt = 15
        If TrackBar2.Value = 3 Then cnt = 63
        If TrackBar2.Value = 4 Then cnt = 255
        If TrackBar2.Value = 5 Then cnt = 1023
        If TrackBar2.Value = 6 Then cnt = 4095
        showProg(cnt, "Realization")
        prg.Value = 0

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)


        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)

        ' создание объекта SubPath 
        ' Создание кривой

        Dim objSP As SubPath = cv.CreateSubPath(m_XD, m_YD)

        ' Unlike the Sierpinski export, nodes are appended at the end point of each step, so no
        ' start node is duplicated and the curve stays open.
        HilbertDraw(depth2, dx, 0, objSP)

        cdrApp.ActiveLayer.CreateCurve(cv)
        jq = 0

L0:
        stopped()
    End Sub

    ''' <summary>
    ''' Document twin of Hilbert; the pen is the Double fields m_XD and m_YD, which must be set
    ''' before the first call.
    ''' </summary>
    Private Sub HilbertDraw(ByVal depth As Integer, ByVal dx As Double, ByVal dy As Double, ByVal sp As SubPath)

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        If depth > 1 Then HilbertDraw(depth - 1, dy, dx, sp)
        DrawRelativeDraw(dx, dy, sp)
        If depth > 1 Then HilbertDraw(depth - 1, dx, dy, sp)
        DrawRelativeDraw(dy, dx, sp)
        If depth > 1 Then HilbertDraw(depth - 1, dx, dy, sp)
        DrawRelativeDraw(-dx, -dy, sp)
        If depth > 1 Then HilbertDraw(depth - 1, -dy, -dx, sp)
    End Sub
    ''' <summary>
    ''' Appends a node at the step's end point, then advances the Double pen and the progress
    ''' counter.
    ''' </summary>
    Private Sub DrawRelativeDraw(ByVal dx As Double, ByVal dy As Double, ByVal sp As SubPath)
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        sp.AppendLineSegment(m_XD + dx, m_YD + dy, 0)
        m_XD += dx
        m_YD += dy
        prg.Value = jq
        jq = jq + 1
    End Sub

    ''' <summary>
    ''' Draws the middle ninth of the rectangle and recurses into the eight surrounding ninths,
    ''' skipping the middle one. For the 350 square at depth 1 the thirds round to 117 and 233,
    ''' giving a middle square 116 pixels wide.
    ''' </summary>
    Private Sub serpcap(ByVal gr As Graphics, ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal n As Short)
        If n > 0 Then
            Dim x11 As Integer = 2 * x1 / 3 + x2 / 3
            Dim x22 As Integer = x1 / 3 + 2 * x2 / 3
            Dim y11 As Integer = 2 * y1 / 3 + y2 / 3
            Dim y22 As Integer = y1 / 3 + 2 * y2 / 3
            gr.DrawRectangle(Pens.Black, x11, y11, x22 - x11, y22 - y11)

            serpcap(gr, x1, y1, x11, y11, n - 1)
            serpcap(gr, x11, y1, x22, y11, n - 1)

            serpcap(gr, x22, y1, x2, y11, n - 1)
            serpcap(gr, x1, y11, x11, y22, n - 1)
            serpcap(gr, x22, y11, x2, y22, n - 1)
            serpcap(gr, x1, y22, x11, y2, n - 1)
            serpcap(gr, x11, y22, x22, y2, n - 1)
            serpcap(gr, x22, y22, x2, y2, n - 1)

        End If
    End Sub

    ''' <summary>
    ''' Document twin of serpcap with Double thirds; each call with n &gt; 0 creates one rectangle
    ''' and advances jq, so depth d makes (8^d − 1)/7 rectangles.
    ''' </summary>
    Private Sub serpcapDraw(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal n As Short)
        If n > 0 Then
            cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
            Dim x11 As Double = 2 * x1 / 3 + x2 / 3
            Dim x22 As Double = x1 / 3 + 2 * x2 / 3
            Dim y11 As Double = 2 * y1 / 3 + y2 / 3
            Dim y22 As Double = y1 / 3 + 2 * y2 / 3
            cdrApp.ActiveLayer.CreateRectangle2(x11, y11, x22 - x11, y22 - y11)
            prg.Value = jq
            jq = jq + 1

            serpcapDraw(x1, y1, x11, y11, n - 1)
            serpcapDraw(x11, y1, x22, y11, n - 1)

            serpcapDraw(x22, y1, x2, y11, n - 1)
            serpcapDraw(x1, y11, x11, y22, n - 1)
            serpcapDraw(x22, y11, x2, y22, n - 1)
            serpcapDraw(x1, y22, x11, y2, n - 1)
            serpcapDraw(x11, y22, x22, y2, n - 1)
            serpcapDraw(x22, y22, x2, y2, n - 1)

        End If
    End Sub

    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        IsSerpCap = True
        Label11.Text = TrackBar4.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the Sierpinski carpet as the outer square plus serpcapDraw's middle squares.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim cnt As Integer
        On Error GoTo L0
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Sierpinski carpet")
        Cursor = Cursors.WaitCursor

        ' The maxima are (8^d − 1)/7 + 1, which counts serpcapDraw's rectangles plus the outer
        ' square counted just below; depth 2 gives 1 + 1 + 8 = 10.
        If TrackBar4.Value = 1 Then cnt = 2
        If TrackBar4.Value = 2 Then cnt = 10
        If TrackBar4.Value = 3 Then cnt = 74
        If TrackBar4.Value = 4 Then cnt = 586
        If TrackBar4.Value = 5 Then cnt = 4682
        showProg(cnt, "Realization")
        prg.Value = 0

        Dim depth As Integer = Integer.Parse(Label11.Text)
        cdrApp.ActiveLayer.CreateRectangle(0, 0, 350, 350)
        prg.Value = jq
        jq = jq + 1
        serpcapDraw(0, 0, 350, 350, depth)
        jq = 0
L0:
        stopped()
    End Sub



    ''' <summary>
    ''' Fills the figure list; the strings added here are the ones ListBox1_SelectedIndexChanged
    ''' compares by reference.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListBox1.Items.Clear()
        ListBox1.Items.Add("Sierpinski curve")
        ListBox1.Items.Add("Sierpinski triangle")
        ListBox1.Items.Add("Sierpinski carpet")
        ListBox1.Items.Add("Hilbert curve")
        ListBox1.Items.Add("H fractal")
        ListBox1.Items.Add("Spiral square")
        ListBox1.Items.Add("Star fractal")
        ListBox1.Items.Add("Ternary tree")
        ListBox1.Items.Add("Polygons fractal")
        ListBox1.Items.Add("Fern")
        ListBox1.Items.Add("Pythagoras tree")
        GroupBox11.Visible = True
    End Sub

    ''' <summary>
    ''' Recursive polygon fractal: the vertices of a regular polygon with Label7 corners lie on a
    ''' circle of diameter s around (x,y). Each vertex gets a child of size s·Radius one level
    ''' lower, and after each child the parent is filled white and outlined, covering the parts of
    ''' the children inside it.
    ''' </summary>
    Private Sub polygon(ByVal gr As Graphics, ByVal x As Double, ByVal y As Double, ByVal s As Integer, ByVal r As Byte)
        Dim angle As Double
        Dim START_ANGLE As Double
        Dim i As Integer
        Dim corners As Integer = CInt(Label7.Text)
        Dim Radius As Double
        ' Radius is the child-to-parent size ratio and START_ANGLE rotates the polygon; only
        ' corner counts 3 to 8 set them.
        If corners = 3 Then
            Radius = 0.5
            START_ANGLE = 30
        End If
        If corners = 4 Then
            Radius = 0.5
            START_ANGLE = 45
        End If
        If corners = 5 Then
            Radius = 0.375
            START_ANGLE = 18
        End If
        If corners = 6 Then
            Radius = 1 / 3
            START_ANGLE = 0
        End If
        If corners = 7 Then
            Radius = 0.3
            START_ANGLE = 0
        End If
        If corners = 8 Then
            Radius = 1 / 3
            START_ANGLE = 0
        End If
        ' The array is sized to the corner count, so the angle loops below must produce exactly
        ' that many vertices.
        Dim points(corners - 1) As Point
        If r > 0 Then

            angle = 360 / corners
            Dim n As Integer = 0
            ' Calculate the vertices.
            Dim a As Double
            Select Case corners
                Case 7
                    For a = -START_ANGLE To 360 Step angle
                        points(n).X = x + Math.Cos(a * Math.PI / 180) * s / 2
                        points(n).Y = y + Math.Sin(a * Math.PI / 180) * s / 2
                        n = n + 1
                    Next a
                Case Else
                    ' For four corners the angles are 90 − 45 = 45, then 135, 225 and 315; the
                    ' next value, 405, exceeds 360 and ends the loop.
                    For a = angle - START_ANGLE To 360 Step angle
                        points(n).X = x + Math.Cos(a * Math.PI / 180) * s / 2
                        points(n).Y = y + Math.Sin(a * Math.PI / 180) * s / 2
                        n = n + 1
                    Next a
            End Select


            For i = 0 To points.Length - 1
                ' s is an Integer here, so s·Radius is rounded: for pentagons 220·0.375 = 82.5
                ' becomes 82.
                polygon(gr, points(i).X, points(i).Y, s * Radius, r - 1)
                ' The winding fill paints the parent's interior white over whatever children
                ' overlap it, and the outline is then drawn on top.
                gr.FillPolygon(Brushes.White, points, Drawing2D.FillMode.Winding)
                gr.DrawPolygon(Pens.Black, points)
            Next i

        End If

    End Sub

    ''' <summary>
    ''' Document twin of polygon: each call with r &gt; 0 recurses into every vertex first and then
    ''' creates this polygon's closed, white-filled curve, so depth r makes 1 + c + … + c^(r−1)
    ''' shapes for c corners.
    ''' </summary>
    Private Sub polygonDraw(ByVal x As Double, ByVal y As Double, ByVal s As Double, ByVal r As Byte)
        Dim angle As Double
        Dim START_ANGLE As Double
        Dim i As Integer
        Dim corners As Integer = CInt(Label7.Text)
        Dim Radius As Double
        If corners = 3 Then
            Radius = 0.5
            START_ANGLE = 30
        End If
        If corners = 4 Then
            Radius = 0.5
            START_ANGLE = 45
        End If
        If corners = 5 Then
            Radius = 0.375
            START_ANGLE = 18
        End If
        If corners = 6 Then
            Radius = 1 / 3
            START_ANGLE = 0
        End If
        If corners = 7 Then
            Radius = 0.3
            START_ANGLE = 0
        End If
        If corners = 8 Then
            Radius = 1 / 3
            START_ANGLE = 0
        End If
        Dim Px(corners - 1) As Double
        Dim Py(corners - 1) As Double
        If r > 0 Then

            angle = 360 / corners
            Dim n As Integer = 0
            Dim a As Double
            Select Case corners
                Case 7
                    For a = -START_ANGLE To 360 Step angle
                        Px(n) = x + Math.Cos(a * Math.PI / 180) * s / 2
                        Py(n) = y + Math.Sin(a * Math.PI / 180) * s / 2
                        n = n + 1
                    Next a
                Case Else
                    For a = angle - START_ANGLE To 360 Step angle
                        Px(n) = x + Math.Cos(a * Math.PI / 180) * s / 2
                        Py(n) = y + Math.Sin(a * Math.PI / 180) * s / 2
                        n = n + 1
                    Next a
            End Select

            Dim cv As Curve
            cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
            cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
            ' i has not been assigned yet and is 0, so the subpath starts at the first vertex; the
            ' loop then appends every vertex, the first one included, and Closed joins the ends.
            Dim objSP As SubPath = cv.CreateSubPath(Px(i), Py(i))
            For i = 0 To Px.Length - 1
                polygonDraw(Px(i), Py(i), s * Radius, r - 1)
                objSP.AppendLineSegment(Px(i), Py(i), 0)
            Next i
            Dim objSh As Shape
            ' The parent is created after the recursive calls, so every child shape exists before
            ' its parent.
            objSh = cdrApp.ActiveLayer.CreateCurve(cv)
            objSh.Curve.Closed = True
            objSh.Fill.ApplyUniformFill(cdrApp.CreateRGBColor(255, 255, 255))
            prg.Value = jq
            jq = jq + 1
        End If

    End Sub

    ''' <summary>
    ''' Ternary tree: the incoming length is scaled by 0.37 and drawn, and three branches of that
    ''' length times 4/3 leave the end point turned +240°, −240° and straight on. Each level is
    ''' therefore about 0.493 of the previous one, and recursion stops when the incoming length is
    ''' below Label19.
    ''' </summary>
    Private Sub Tree(ByVal gr As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal l As Double, ByVal u As Double)
        Dim n As Integer = Me.Label19.Text
        ' With limit 16, each root draws segments of 92.5, 45.6, 22.5 and 11.1 before the next
        ' incoming length, 14.8, stops it. That gives 1 + 3 + 9 + 27 = 40 segments per root and
        ' 120 for three roots, the figure Button9 uses.
        If l >= n Then
            l *= 0.37
            LineTo1(gr, x, y, l, u)
            x = x + l * Math.Cos(u)
            y = y - l * Math.Sin(u)
            Tree(gr, x, y, l + l / 3, u + Math.PI * 4 / 3)
            Tree(gr, x, y, l + l / 3, u - Math.PI * 4 / 3)
            Tree(gr, x, y, l + l / 3, u)
        End If
    End Sub

    ''' <summary>
    ''' Document twin of Tree with Double positions, collecting its line shapes in sr.
    ''' </summary>
    Private Sub TreeDra(ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        Dim n As Integer = Me.Label19.Text
        If l >= n Then

            cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
            l *= 0.37
            LineTo1Draw(x, y, l, u, sr)
            x = x + l * Math.Cos(u)
            y = y - l * Math.Sin(u)
            TreeDra(x, y, l + l / 3, u + Math.PI * 4 / 3, sr)
            TreeDra(x, y, l + l / 3, u - Math.PI * 4 / 3, sr)
            TreeDra(x, y, l + l / 3, u, sr)
        End If
    End Sub

    ''' <summary>
    ''' Draws a segment of length l from (x,y) at angle u with y pointing down, so positive angles
    ''' go upward on screen.
    ''' </summary>
    Private Sub LineTo1(ByVal gr As Graphics, ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double)
        gr.DrawLine(Pens.Black, CSng(x), CSng(y), CSng(x + l * Math.Cos(u)), CSng(y - l * Math.Sin(u)))
    End Sub
    ''' <summary>
    ''' Creates the segment as a line shape on the active layer, adds the ActiveShape to sr for the
    ''' caller's flip, and advances jq.
    ''' </summary>
    Private Sub LineTo1Draw(ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        cdrApp.ActiveDocument.ReferencePoint = cdrReferencePoint.cdrBottomLeft 'опорная точка по левому нижнему краю
        cdrApp.ActiveLayer.CreateLineSegment(x, y, x + l * Math.Cos(u), y - l * Math.Sin(u))
        sr.Add(cdrApp.ActiveShape)
        prg.Value = jq
        jq = jq + 1
    End Sub
    ''' <summary>
    ''' Fern: draws a stem, then from its end two side fronds at 0.4 of the length turned ±84° and a
    ''' continuation at 0.7 turned 6°, until lengths fall below Label23. Here the end point is
    ''' rounded to whole pixels; PaporDrw keeps it exact.
    ''' </summary>
    Private Sub Papor(ByVal gr As Graphics, ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double)
        Dim n As Double = Me.Label23.Text
        If l >= n Then
            LineTo1(gr, x, y, l, u)
            x = Math.Round(x + l * Math.Cos(u))
            y = Math.Round(y - l * Math.Sin(u))
            Papor(gr, x, y, l * 0.4, u - Math.PI * 7 / 15)
            Papor(gr, x, y, l * 0.4, u + Math.PI * 7 / 15)
            ' Because the continuation keeps 0.7 of the length and bends 6° each time, the main
            ' stem curls gradually as it shrinks.
            Papor(gr, x, y, l * 0.7, u + Math.PI / 30)
        End If
    End Sub

    Private Sub PaporDrw(ByVal x As Double, ByVal y As Double, ByVal l As Double, ByVal u As Double, ByVal sr As ShapeRange)
        Dim n As Double = Me.Label23.Text
        If l >= n Then

            cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
            LineTo1Draw(x, y, l, u, sr)
            x = x + l * Math.Cos(u)
            y = y - l * Math.Sin(u)
            PaporDrw(x, y, l * 0.4, u - Math.PI * 7 / 15, sr)
            PaporDrw(x, y, l * 0.4, u + Math.PI * 7 / 15, sr)
            PaporDrw(x, y, l * 0.7, u + Math.PI / 30, sr)
        End If
    End Sub

    ''' <summary>
    ''' H fractal: halves l, draws a horizontal bar from x−l to x+l with vertical bars of l\2 up and
    ''' down at each end, then repeats at the four bar tips. From 176 with limit 32 the half-lengths
    ''' are 88, 44 and 22, which makes three levels and 1 + 4 + 16 = 21 H shapes.
    ''' </summary>
    Private Sub Fractal(ByVal gr As Graphics, ByVal x As Integer, ByVal y As Integer, ByVal l As Integer)
        Dim n As Integer = Me.Label4.Text
        If l >= n Then
            ' Integer division truncates, so an odd length such as 11 becomes 5.
            l \= 2
            gr.DrawLine(Pens.Black, x, y, x + l, y)
            gr.DrawLine(Pens.Black, x, y, x - l, y)

            gr.DrawLine(Pens.Black, x + l, y, x + l, y - l \ 2)
            gr.DrawLine(Pens.Black, x + l, y, x + l, y + l \ 2)

            gr.DrawLine(Pens.Black, x - l, y, x - l, y - l \ 2)
            gr.DrawLine(Pens.Black, x - l, y, x - l, y + l \ 2)

            Fractal(gr, x + l, y - l \ 2, l)
            Fractal(gr, x + l, y + l \ 2, l)

            Fractal(gr, x - l, y - l \ 2, l)
            Fractal(gr, x - l, y + l \ 2, l)
        End If
    End Sub

    ''' <summary>
    ''' Document twin of Fractal that creates six line shapes per H, so the limit-32 case makes 21·6
    ''' = 126 segments, the maximum Button1 uses for slider value 5.
    ''' </summary>
    Private Sub FractalDraw(ByVal x As Integer, ByVal y As Integer, ByVal l As Integer)
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Dim n As Integer = Me.Label4.Text
        If l >= n Then
            l \= 2
            cdrApp.ActiveLayer.CreateLineSegment(x, y, x + l, y)
            prg.Value = jq
            jq = jq + 1
            cdrApp.ActiveLayer.CreateLineSegment(x, y, x - l, y)
            prg.Value = jq
            jq = jq + 1

            cdrApp.ActiveLayer.CreateLineSegment(x + l, y, x + l, y - l \ 2)
            prg.Value = jq
            jq = jq + 1
            cdrApp.ActiveLayer.CreateLineSegment(x + l, y, x + l, y + l \ 2)
            prg.Value = jq
            jq = jq + 1
            cdrApp.ActiveLayer.CreateLineSegment(x - l, y, x - l, y - l \ 2)
            prg.Value = jq
            jq = jq + 1
            cdrApp.ActiveLayer.CreateLineSegment(x - l, y, x - l, y + l \ 2)
            prg.Value = jq
            jq = jq + 1

            FractalDraw(x + l, y - l \ 2, l)
            FractalDraw(x + l, y + l \ 2, l)

            FractalDraw(x - l, y - l \ 2, l)
            FractalDraw(x - l, y + l \ 2, l)
        End If
    End Sub

    ''' <summary>
    ''' Returns a stroke scale based on the highest power of v, up to v^4, that divides nn: 1 for
    ''' multiples of v^4, then r, r², r³, and r^4 when v does not divide nn. With v = 4: Mn(256) =
    ''' 1, Mn(64) = r, Mn(16) = r², Mn(8) = r³ and Mn(6) = r^4; nn = 0 gives 1.
    ''' </summary>
    Private Function Mn(ByVal nn As Integer, ByVal v As Double, ByVal r As Double) As Double
        If nn Mod (v * v * v * v) = 0 Then
            Mn = 1
        Else
            If nn Mod (v * v * v) = 0 Then
                Mn = r
            Else
                If nn Mod (v * v) = 0 Then
                    Mn = r * r
                Else
                    If nn Mod v = 0 Then
                        Mn = r * r * r
                    Else
                        Mn = r * r * r * r
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Outlines a square centred at (175,175) whose corners are d from the centre at u + 45°, 135°,
    ''' 225° and 315°, so its side is d·√2; the corners are rounded to pixels.
    ''' </summary>
    Private Sub SpiralSquare(ByVal gr As Graphics, ByVal d As Double, ByVal u As Double)
        Dim x0 As Integer = 175, y0 As Integer = 175
        Dim x1 As Integer = x0 + d * Math.Cos(u + Math.PI / 4), y1 As Integer = y0 + d * Math.Sin(u + Math.PI / 4)
        Dim x2 As Integer = x0 + d * Math.Cos(u + 3 * Math.PI / 4), y2 As Integer = y0 + d * Math.Sin(u + 3 * Math.PI / 4)
        Dim x3 As Integer = x0 + d * Math.Cos(u + 5 * Math.PI / 4), y3 As Integer = y0 + d * Math.Sin(u + 5 * Math.PI / 4)
        Dim x4 As Integer = x0 + d * Math.Cos(u + 7 * Math.PI / 4), y4 As Integer = y0 + d * Math.Sin(u + 7 * Math.PI / 4)

        gr.DrawLine(Pens.Black, x1, y1, x2, y2)
        gr.DrawLine(Pens.Black, x2, y2, x3, y3)
        gr.DrawLine(Pens.Black, x3, y3, x4, y4)
        gr.DrawLine(Pens.Black, x4, y4, x1, y1)

    End Sub

    ''' <summary>
    ''' Document twin of SpiralSquare with Double corners, creating one closed curve per square.
    ''' </summary>
    Private Sub SpiralSquareDraw(ByVal d As Double, ByVal u As Double)

        Dim x0 As Double = 175, y0 As Double = 175
        Dim x1 As Double = x0 + d * Math.Cos(u + Math.PI / 4), y1 As Double = y0 + d * Math.Sin(u + Math.PI / 4)
        Dim x2 As Double = x0 + d * Math.Cos(u + 3 * Math.PI / 4), y2 As Double = y0 + d * Math.Sin(u + 3 * Math.PI / 4)
        Dim x3 As Double = x0 + d * Math.Cos(u + 5 * Math.PI / 4), y3 As Double = y0 + d * Math.Sin(u + 5 * Math.PI / 4)
        Dim x4 As Double = x0 + d * Math.Cos(u + 7 * Math.PI / 4), y4 As Double = y0 + d * Math.Sin(u + 7 * Math.PI / 4)

        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Dim objSP As SubPath = cv.CreateSubPath(x1, y1)
        objSP.AppendLineSegment(x2, y2)
        objSP.AppendLineSegment(x3, y3)
        objSP.AppendLineSegment(x4, y4)
        Dim objSh As Shape = cdrApp.ActiveLayer.CreateCurve(cv)
        objSh.Curve.Closed = True
    End Sub


    Private Sub TrackBar8_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar8.Scroll
        IsSpiralSquare = True
        Label15.Text = TrackBar8.Value
        Me.picCanvas.Invalidate()
    End Sub


    Private Sub TrackBar9_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar9.Scroll
        IsSpiralSquare = True
        Label18.Text = TrackBar9.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the spiral squares with the same radius recurrence as the preview; no progress
    ''' window is shown.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Ternary tree")
        Cursor = Cursors.WaitCursor
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Dim end_ As Integer = Integer.Parse(Label15.Text)
        Dim beg_ As Integer = 240
        Dim angl As Double = Label18.Text * Math.PI / 180
        Dim rr As Double = beg_
        Dim an As Double = 0

        Do
            Call SpiralSquareDraw(rr, an)
            an = an + angl
            ' The loop ends only once rr falls to end_ or below.
            rr = rr * Math.Sin(45 * Math.PI / 180) / Math.Sin(Math.PI - Math.PI / 4 - angl)
        Loop While rr > end_

L0:
        stopped()
    End Sub

    Private Sub TrackBar7_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar7.Scroll
        IsStar = True
        Label13.Text = TrackBar7.Value / 1000
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the star as one path of maxi segments starting at (155,325) and closes it at the
    ''' end; no progress window is shown.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Star Fractal")

        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        Cursor = Cursors.WaitCursor
        Dim i As Integer
        Dim maxi As Integer = 1280
        Dim r As Double = Label13.Text
        Dim s As Double = 300
        Dim dc As Double = Math.PI * 4 / 5
        Dim n As Double = 4
        Dim f As Double = 0
        Dim x1, x2 As Double
        x1 = 155
        Dim y1 As Double = 325
        Dim y2 As Double
        Dim cv As Curve
        cv = cdrApp.CreateCurve(cdrApp.ActiveDocument)
        Dim objSP As SubPath = cv.CreateSubPath(x1, y1)
        ' Appends one node per stroke after the CreateSubPath start, giving maxi segments.
        For i = 0 To maxi - 1
            x2 = x1 + Math.Sin(f) * s * Mn(i, n, r)
            y2 = y1 - Math.Cos(f) * s * Mn(i, n, r)
            objSP.AppendLineSegment(x2, y2)
            x1 = x2
            y1 = y2
            f = f + dc
        Next
        Dim objSh As Shape
        objSh = cdrApp.ActiveLayer.CreateCurve(cv)
        objSh.Curve.Closed = True

L0:
        stopped()
    End Sub

    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll
        IsHfract = True
        Label4.Text = 2 ^ TrackBar5.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the H fractal. The maxima are 6·(4^k − 1)/3 for k levels: limit 16 (slider 4) gives
    ''' four levels and 6·85 = 510, and limit 4 (slider 2) gives six levels and 8190.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim cnt As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("H fractal")
        Cursor = Cursors.WaitCursor
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        If TrackBar5.Value = 2 Then cnt = 8190
        If TrackBar5.Value = 3 Then cnt = 2046
        If TrackBar5.Value = 4 Then cnt = 510
        If TrackBar5.Value = 5 Then cnt = 126
        showProg(cnt, "Realization")
        prg.Value = 0

        FractalDraw(175, 175, 176)
        jq = 0
L0:
        stopped()
    End Sub

    Private Sub TrackBar10_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar10.Scroll
        IsTree = True
        Label19.Text = 2 ^ TrackBar10.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the ternary tree. The local jq is only the progress maximum, 3·(3^k − 1)/2 for k
    ''' levels per root, for example 120 for four levels.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim jq As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.BeginCommandGroup("Ternary tree")
        Cursor = Cursors.WaitCursor
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)

        If TrackBar10.Value = 0 Then jq = 9840
        If TrackBar10.Value = 1 Then jq = 3279
        If TrackBar10.Value = 2 Then jq = 1092
        If TrackBar10.Value = 3 Then jq = 363
        If TrackBar10.Value = 4 Then jq = 120

        ' создание объекта ShapeRange 
        Dim sr As New ShapeRange

        showProg(jq, "Realization")
        prg.Value = 0

        TreeDra(175, 200, 250, Math.PI / 2, sr)
        TreeDra(175, 200, 250, Math.PI / 2 + Math.PI * 4 / 3, sr)
        TreeDra(175, 200, 250, -Math.PI * 5 / 6, sr)
        ' Flips the collected segments vertically, mirroring the preview's y-down layout as
        ' Button8 does.
        sr.Flip(cdrFlipAxes.cdrFlipVertical)
L0:
        stopped()
    End Sub
    ''' <summary>
    ''' Common exit for every export, reached directly or through On Error. It closes the command
    ''' group when a document is open, resets the progress bar and the counter jq, hides the
    ''' progress window, restores the cursor, optimization and events, and refreshes the views.
    ''' </summary>
    Private Sub stopped()
        ' Skipped when no document is open, since ActiveDocument is then unavailable.
        If cdrApp.Documents.Count > 0 Then cdrApp.ActiveDocument.EndCommandGroup()
        prg.Value = 0
        jq = 0
        frmProg.Hide()
        Cursor = Cursors.Default
        cdrApp.Optimization = False
        cdrApp.EventsEnabled = True
        If cdrApp.Documents.Count > 0 Then cdrApp.ActiveWindow.Refresh()
        cdrApp.Application.Refresh()
        cdrApp.Windows.Refresh()
        Me.Refresh()
    End Sub


    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        IsPolig = True
        Label7.Text = TrackBar6.Value
        Me.picCanvas.Invalidate()
    End Sub

    Private Sub TrackBar11_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar11.Scroll
        IsPolig = True
        Label21.Text = TrackBar11.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the polygon fractal. cnt = Σ r^k for k = 0 … i−1, matching polygonDraw's one shape
    ''' per call; 4 corners at depth 3 give 1 + 4 + 16 = 21. Here i holds the depth and r the corner
    ''' count.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim cnt As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        cdrApp.ActiveDocument.BeginCommandGroup("Polygons fractal")
        Cursor = Cursors.WaitCursor
        cnt = 0
        Dim i As Integer = Label21.Text
        Dim r As Integer = Label7.Text
        Dim k As Integer
        For k = i - 1 To 0 Step -1
            cnt = cnt + r ^ k
        Next k
        showProg(cnt, "Realization")
        prg.Value = 0
        polygonDraw(175, 175, 220, CByte(i))
        jq = 0
L0:
        stopped()
    End Sub

    Private Sub TrackBar12_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar12.Scroll
        IsFern = True
        Label23.Text = TrackBar12.Value / 10
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' Exports the fern; the maxima are fixed per TrackBar12 setting, and the segments are flipped
    ''' vertically at the end like the trees.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Dim jq As Integer
        On Error GoTo L0
        cdrApp.Optimization = True
        cdrApp.ActiveDocument.Unit = cdrUnit.cdrMillimeter 'Единицы измерения в РАЗМЕРЕ мм (cdrMillimeter)
        cdrApp.ActiveDocument.BeginCommandGroup("Polygons fractal")
        Cursor = Cursors.WaitCursor

        ' создание объекта ShapeRange 
        Dim sr As New ShapeRange

        If TrackBar12.Value = 10 Then jq = 2001
        If TrackBar12.Value = 9 Then jq = 2182
        If TrackBar12.Value = 8 Then jq = 2742
        If TrackBar12.Value = 7 Then jq = 3630
        If TrackBar12.Value = 6 Then jq = 4971
        If TrackBar12.Value = 5 Then jq = 6629
        If TrackBar12.Value = 4 Then jq = 8974

        showProg(jq, "Realization")
        prg.MarqueeAnimationSpeed = 100
        prg.Value = 0
        PaporDrw(175, 340, 100, Math.PI / 2, sr)
        sr.Flip(cdrFlipAxes.cdrFlipVertical)
L0:
        stopped()
    End Sub

    Private Sub Label28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label28.Click
        Process.Start("http://fractals.example")
    End Sub

    ''' <summary>
    ''' Maps the slider to the Pythagoras length limit: values 1 to 3 stay as they are, 4 becomes 5
    ''' and 5 becomes 8, giving limits 1, 2, 3, 5 and 8.
    ''' </summary>
    Private Sub TrackBar13_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar13.Scroll
        IsPithTree = True
        If TrackBar13.Value = 5 Then
            Label29.Text = 8
        Else
            If TrackBar13.Value = 4 Then
                Label29.Text = 5
            Else
                Label29.Text = TrackBar13.Value
            End If

        End If
        Me.picCanvas.Invalidate()
    End Sub

    Private Sub TrackBar14_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar14.Scroll
        IsPithTree = True
        Label31.Text = TrackBar14.Value
        Me.picCanvas.Invalidate()
    End Sub

    ''' <summary>
    ''' The square variant turns by a fixed ±45°, so the angle slider is disabled while the box is
    ''' checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            TrackBar14.Enabled = False
        Else
            TrackBar14.Enabled = True
        End If
        IsPithTree = True
        Me.picCanvas.Invalidate()
    End Sub
End Class
