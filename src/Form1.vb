' A two-layer tile map editor that also keeps a list of walkable rectangles, turns all of it into
' a C struct initializer, and reads that text back. Clicking a palette picks a tile index into
' tilenum and sets act to the layer being edited (1 or 2), while CheckBox1 switches act to 3 for
' walk areas. Clicks and drags on map then write into lay1, lay2 or walk. The arrays are the real
' state: after each edit, redraw clears the layer bitmaps, rebuilds them from the arrays,
' composites them into mp and copies mp to the map control, which Paint and the timer repeat.
' Button1 exports the arrays as text, Button3 parses that text back, and Button4 formats one
' trigger record on its own.
Imports System.Text.RegularExpressions
Public Class Form1
    ''' <summary>
    ''' Palette for layer 1: its tiles are tilew pixels square, mapw to a row, and are shown on the
    ''' map at twice that size.
    ''' </summary>
    Dim til As New Bitmap("tilemap.bmp")
    ''' <summary>
    ''' Final composed frame: l1 and then l2 are drawn onto it, and the whole image is copied to the
    ''' map control.
    ''' </summary>
    Dim mp As New Bitmap(640, 400, Imaging.PixelFormat.Format24bppRgb)
    Dim l1 As New Bitmap(640, 400, Imaging.PixelFormat.Format24bppRgb)
    ''' <summary>
    ''' Layer 2 keeps an alpha channel, so its cleared, fully transparent areas let l1 show through
    ''' when composited.
    ''' </summary>
    Dim l2 As New Bitmap(640, 400, Imaging.PixelFormat.Format32bppArgb)
    Dim walkg As New Bitmap(640, 400, Imaging.PixelFormat.Format32bppArgb)
    ''' <summary>
    ''' Palette for layer 2, indexed the same way as til.
    ''' </summary>
    Dim ob As New Bitmap("tilemap.png")
    Dim TextBitmap As New Bitmap(32, 32)
    Dim lkd As Boolean
 ''' <summary>
 ''' Rebuilds the whole picture from lay1, lay2 and walk rather than patching it, so any direct
 ''' drawing done by the edit handlers is replaced on the next call. Each stored value v is tile v-1
 ''' of its palette: with mapw 16, v = 35 gives tile 34, row 2, column 2. The source is then the
 ''' 16x16 square at (32, 32), and it lands in a 32x32 map cell at (x*32, y*32).
 ''' </summary>
 Public Sub redraw()
        Dim x As Integer
        Dim y As Integer
        Dim g As Graphics = Graphics.FromImage(mp)
        Dim g2 As Graphics = Graphics.FromImage(l1)
        Dim g3 As Graphics = Graphics.FromImage(l2)
        Dim g4 As Graphics = map.CreateGraphics
        Dim g5 As Graphics
        ' Solid 32x32 swatch that is stretched over each walk rectangle.
        Dim tmpbitmap As New Bitmap(32, 32)
        g5 = Graphics.FromImage(tmpbitmap)


        Dim rect As Rectangle
        Dim trect As Rectangle

        g.Clear(Color.Black)
        g2.Clear(Color.Black)
        g4.Clear(Color.Black)
        ' Alpha 0 makes layer 2 fully transparent wherever no object tile is drawn.
        g3.Clear(Color.FromArgb(0, 32, 0, 0))

        g.Save()
        g2.Save()
        g3.Save()
        g4.Save()
        g5.Clear(Color.Red)

        For x = 0 To 20
            For y = 0 To 12

                ' Zero marks an empty cell; nonzero cells hold the tile number plus one.
                If Not lay1(x, y) = 0 Then
                    Dim xx As Integer
                    Dim yy As Integer
                    yy = Math.Floor((lay1(x, y) - 1) / mapw)
                    xx = lay1(x, y) - 1 - yy * mapw
                    rect.X = xx * tilew
                    rect.Y = yy * tilew
                    rect.Width = tilew
                    rect.Height = tilew
                    xx = x
                    yy = y
                    trect.X = xx * tilew * 2
                    trect.Y = yy * tilew * 2
                    trect.Width = tilew * 2
                    trect.Height = tilew * 2
                    g2.DrawImage(til, trect, rect, GraphicsUnit.Pixel)
                End If
            Next
        Next

        For x = 0 To 20
            For y = 0 To 12

                If Not lay2(x, y) = 0 Then
                    Dim xx As Integer
                    Dim yy As Integer
                    yy = Math.Floor((lay2(x, y) - 1) / mapw)
                    xx = lay2(x, y) - 1 - yy * mapw
                    rect.X = xx * tilew
                    rect.Y = yy * tilew
                    rect.Width = tilew
                    rect.Height = tilew
                    xx = x
                    yy = y
                    trect.X = xx * tilew * 2
                    trect.Y = yy * tilew * 2
                    trect.Width = tilew * 2
                    trect.Height = tilew * 2
                    g3.DrawImage(ob, trect, rect, GraphicsUnit.Pixel)
                End If
            Next
        Next


        ' Walk areas are shown only in walk mode, painted on top of layer 2. curwalk is one-based,
        ' so entry curwalk-1 is the selected one and gets purple instead of red.
        If act = 3 Then
            For x = 0 To walkcnt - 1
                g5.Clear(Color.Red)
                If x = curwalk - 1 Then
                    g5.Clear(Color.Purple)
                End If
                ' Walk entries are in map cells, so a 2x1 area at cell (3, 4) covers 64x32 pixels
                ' starting at (96, 128).
                rect.X = walk(x, 0) * tilew * 2
                rect.Y = walk(x, 1) * tilew * 2
                rect.Width = walk(x, 2) * tilew * 2
                rect.Height = walk(x, 3) * tilew * 2
                trect.X = 0
                trect.Y = 0

                trect.Width = 32
                trect.Height = 32
                g3.DrawImage(tmpbitmap, rect, trect, GraphicsUnit.Pixel)
            Next
        End If

        ' Order matters: l2 goes over l1 so the transparent parts of the object layer show the
        ' ground layer.
        g.DrawImage(l1, 0, 0)
        g.DrawImage(l2, 0, 0)
        g.Save()
        g4.DrawImage(mp, 0, 0)
        g.Dispose()
        g2.Dispose()
        g3.Dispose()
        g4.Dispose()
        g5.Dispose()
        tmpbitmap.Dispose()

    End Sub
    ''' <summary>
    ''' Picks a layer-1 tile from the palette: the clicked palette cell becomes tilenum, is
    ''' previewed at double size in curpic, and act becomes 1. A click at (40, 20) with tilew 16
    ''' gives cell (2, 1) and tilenum 1*16+2 = 18.
    ''' </summary>
    Private Sub PictureBox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        Dim g As Graphics = curpic.CreateGraphics
        Dim rectx As Rectangle
        Dim trect As Rectangle
        Dim x As Double
        Dim y As Double
        x = Math.Truncate(e.X / tilew)
        y = Math.Truncate(e.Y / tilew)
        rectx.X = x * tilew
        rectx.Y = y * tilew
        rectx.Width = tilew
        rectx.Height = tilew
        trect.X = 0
        trect.Y = 0
        trect.Width = tilew * 2
        trect.Height = tilew * 2
        tilenum = y * mapw + x
        g.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
        g.Save()
        act = 1

        Me.Text = "радактирую слой 1"

        Me.Text = tilenum
    End Sub

    ''' <summary>
    ''' Applies one edit at the clicked map cell according to act. The source square is rebuilt from
    ''' tilenum in palette pixels, and the target comes from the click in on-screen cells of 2*tilew
    ''' pixels, so a click at (70, 40) hits cell (2, 1). The left button places the picked tile
    ''' (stored as tilenum+1) or, in walk mode, appends a new 1x1 walk area; the right button sets
    ''' the cell back to 0.
    ''' </summary>
    Private Sub map_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles map.MouseDown 'сюда пpиходит щелчок мышки
        Dim g As Graphics = Graphics.FromImage(mp)
        Dim g2 As Graphics = Graphics.FromImage(l1)
        Dim g3 As Graphics = Graphics.FromImage(l2)
        Dim g4 As Graphics = map.CreateGraphics
        Dim rectx As Rectangle
        Dim trect As Rectangle
        g.DrawImage(mp, 0, 0)
        Dim x As Integer
        Dim y As Integer

        ' Inverse of tilenum = row*mapw + column: tilenum 18 gives row 1, column 2.
        y = Math.Floor(tilenum / mapw)
        x = tilenum - y * mapw
        rectx.X = x * tilew
        rectx.Y = y * tilew
        rectx.Width = tilew
        rectx.Height = tilew

        x = Math.Truncate(e.X / (tilew * 2))
        y = Math.Truncate(e.Y / (tilew * 2))

        trect.X = x * (tilew * 2)
        trect.Y = y * (tilew * 2)
        trect.Width = tilew * 2
        trect.Height = tilew * 2
        If e.Button = Windows.Forms.MouseButtons.Left Then
            lkd = True


            If act = 1 Then
                g2.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
                g2.Save()
                lay1(x, y) = tilenum + 1 'запоминаем циферку тайла
            End If
            If act = 2 Then
                g3.DrawImage(ob, trect, rectx, GraphicsUnit.Pixel)
                g3.Save()
                lay2(x, y) = tilenum + 1 'запоминаем циферку тайла

            End If

            ' New walk entries go at index walkcnt-1 after the count grows, and curwalk points at
            ' them so redraw highlights the newest one.
            If act = 3 Then
                walkcnt = walkcnt + 1
                curwalk = walkcnt
                walk(walkcnt - 1, 0) = x
                walk(walkcnt - 1, 1) = y
                walk(walkcnt - 1, 2) = 1
                walk(walkcnt - 1, 3) = 1

            End If
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim btt As Bitmap = New Bitmap(tilew, tilew, Imaging.PixelFormat.Format24bppRgb)
            If act = 1 Then
                rectx.X = 0
                rectx.Y = 0
                rectx.Width = tilew
                rectx.Height = tilew
                g2.DrawImage(btt, trect, rectx, GraphicsUnit.Pixel)
                g2.Save()
                lay1(x, y) = 0 'запоминаем циферку тайла
            End If
            If act = 2 Then
                g3.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
                g3.Save()
                lay2(x, y) = 0 'запоминаем циферку тайла

            End If
            btt.Dispose()
        End If
        g.Dispose()
        g2.Dispose()
        g3.Dispose()
        g4.Dispose()

        ' Whatever was drawn above is replaced here, since redraw rebuilds the layers from the
        ' arrays just changed.
        redraw()
    End Sub

    ''' <summary>
    ''' Zero-based index of the picked palette tile, row*mapw + column; the maps store it plus one
    ''' so that 0 can mean empty.
    ''' </summary>
    Dim tilenum As Integer
    ''' <summary>
    ''' 1 edits layer 1, 2 edits layer 2, 3 edits walk areas.
    ''' </summary>
    Dim act As Integer 'слой который грузить
    ''' <summary>
    ''' Mode to go back to when walk mode is switched off.
    ''' </summary>
    Dim lastact As Integer 'слой который грузить
    ''' <summary>
    ''' Ground layer, indexed (column, row); the bounds 20 and 12 give 21x13 cells.
    ''' </summary>
    Dim lay1(20, 12) As Integer
    ''' <summary>
    ''' Object layer, with the same shape and encoding as lay1.
    ''' </summary>
    Dim lay2(20, 12) As Integer
    ''' <summary>
    ''' Number of used entries at the front of walk.
    ''' </summary>
    Dim walkcnt As Integer
    ''' <summary>
    ''' One-based number of the selected walk entry; 0 selects none.
    ''' </summary>
    Dim curwalk As Integer
    ''' <summary>
    ''' Walk areas in map cells: columns 0 to 3 hold x, y, width and height.
    ''' </summary>
    Dim walk(255, 4) As Integer
    Dim tilew As Integer
    Dim mapw As Integer
    ''' <summary>
    ''' tilew and mapw must be set before any click, since every coordinate conversion divides or
    ''' multiplies by them.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        curpic.Image = TextBitmap
        PictureBox2.Image = til
        PictureBox1.Image = ob
        mapw = 16
        tilew = 16
        walkcnt = 0
    End Sub

    ''' <summary>
    ''' Shows the hovered cell in the title and, while a button is held, repeats the click edit on
    ''' each cell the pointer crosses, so dragging paints or erases a stroke; walk mode adds nothing
    ''' here.
    ''' </summary>
    Private Sub map_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles map.MouseMove
        Dim rectx As Rectangle
        Dim trect As Rectangle
        Dim x As Integer
        Dim y As Integer
        x = Math.Truncate(e.X / (tilew * 2))
        y = Math.Truncate(e.Y / (tilew * 2))
        Me.Text = x.ToString + "," + y.ToString
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim g As Graphics = Graphics.FromImage(mp)
            Dim g2 As Graphics = Graphics.FromImage(l1)
            Dim g3 As Graphics = Graphics.FromImage(l2)
            Dim g4 As Graphics = map.CreateGraphics


            y = Math.Floor(tilenum / mapw)
            x = tilenum - y * mapw
            rectx.X = x * tilew
            rectx.Y = y * tilew
            rectx.Width = tilew
            rectx.Height = tilew


            x = Math.Truncate(e.X / (tilew * 2))
            y = Math.Truncate(e.Y / (tilew * 2))


            trect.X = x * (tilew * 2)
            trect.Y = y * (tilew * 2)
            trect.Width = tilew * 2
            trect.Height = tilew * 2
            ' Drawn straight into mp for immediate feedback; the redraw at the end rebuilds mp
            ' from the layers anyway.
            g.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)

            If act = 1 Then
                g2.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
                g2.Save()
                lay1(x, y) = tilenum + 1 'запоминаем циферку тайла
            End If
            If act = 2 Then
                g3.DrawImage(ob, trect, rectx, GraphicsUnit.Pixel)
                g3.Save()
                lay2(x, y) = tilenum + 1 'запоминаем циферку тайла
            End If


            g.DrawImage(l1, 0, 0)
            g.DrawImage(l2, 0, 0)
            g.Save()

            g4.DrawImage(mp, 0, 0)
            g.Dispose()
            g2.Dispose()
            g3.Dispose()
            g4.Dispose()

        End If

        ' Erasing uses the cell found at the top of the handler and sets the stored value to 0.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim btt As Bitmap = New Bitmap(tilew, tilew, Imaging.PixelFormat.Format24bppRgb)
            Dim g As Graphics = Graphics.FromImage(mp)
            Dim g2 As Graphics = Graphics.FromImage(l1)
            Dim g3 As Graphics = Graphics.FromImage(l2)
            Dim g4 As Graphics = map.CreateGraphics
            If act = 1 Then
                rectx.X = 0
                rectx.Y = 0
                rectx.Width = tilew
                rectx.Height = tilew
                g2.DrawImage(btt, trect, rectx, GraphicsUnit.Pixel)
                g2.Save()
                lay1(x, y) = 0 'запоминаем циферку тайла
            End If
            If act = 2 Then
                g3.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
                g3.Save()
                lay2(x, y) = 0 'запоминаем циферку тайла

            End If
            btt.Dispose()
            g.Dispose()
            g2.Dispose()
            g3.Dispose()
            g4.Dispose()
        End If
        redraw()
    End Sub

    Private Sub map_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles map.MouseUp
        lkd = False
    End Sub

    ''' <summary>
    ''' Repaints from the cached frame mp, so the map survives being covered and uncovered without
    ''' rebuilding the layers.
    ''' </summary>
    Private Sub map_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles map.Paint
        Dim g4 As Graphics = map.CreateGraphics
        g4.DrawImage(mp, 0, 0)
        g4.Dispose()

    End Sub

    ''' <summary>
    ''' Works like the layer-1 picker but uses the object palette ob and sets act to 2; the title
    ''' shows the tile number.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        Dim g As Graphics = curpic.CreateGraphics
        Dim rectx As Rectangle
        Dim trect As Rectangle
        Dim x As Integer
        Dim y As Integer
        x = Math.Truncate(e.X / (tilew))
        y = Math.Truncate(e.Y / (tilew))

        rectx.X = x * tilew
        rectx.Y = y * tilew
        rectx.Width = tilew
        rectx.Height = tilew
        trect.X = 0
        trect.Y = 0
        trect.Width = tilew * 2
        trect.Height = tilew * 2
        tilenum = y * mapw + x
        g.Clear(Color.Black)
        g.DrawImage(ob, trect, rectx, GraphicsUnit.Pixel)
        g.Save()
        act = 2
        Me.Text = "радактирую слой 2 " + tilenum.ToString

    End Sub

    ''' <summary>
    ''' Writes the map as one C initializer: a leading 0, the start cell, and run-length pairs for
    ''' layer 1. These are followed by the count and (value, x, y) triples of layer 2, then the
    ''' count and (x, y, w, h) quads of walk areas. Button3 reads this exact layout back.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim x As Integer
        Dim y As Integer
        Dim lay2block As String
        RichTextBox1.Text = "static struct room r1={0,"

        Dim startx As Integer
        ' The start column is the first column, scanning left to right, that has any layer-1 tile;
        ' with an empty layer it stays 0.
        For x = 0 To 20
            For y = 0 To 12
                If Not lay1(x, y) = 0 Then
                    startx = x
                    ' Setting x to 20 and leaving the inner loop makes the outer Next step past
                    ' its limit, so both loops end at the first hit.
                    x = 20
                    y = 12
                    Exit For

                End If
            Next
        Next
        Dim starty As Integer
        ' Same search by rows, giving the first row with any tile; together the two give the
        ' top-left corner of the used area's bounding box.
        For x = 0 To 12
            For y = 0 To 20
                If Not lay1(y, x) = 0 Then
                    starty = x
                    x = 20
                    y = 12
                    Exit For

                End If
            Next
        Next
        RichTextBox1.Text = RichTextBox1.Text + startx.ToString + "," + starty.ToString + ","
        Dim c(255, 2) As Integer
        Dim ii As Integer = 1
        Dim tmp As Integer = lay1(startx, starty)
        Dim jj As Integer = 0
        Dim start As Integer
        ' Runs are counted row by row over columns startx to 20 only, so each row has 21-startx
        ' cells; the loader wraps back to startx after column 20 in the same way. With start (0,
        ' 0), row 0 holding 3, 3, 5 and the rest empty, the runs are (3,2), (5,1) and a zero run
        ' of 270 cells.
        For x = starty To 12
            For start = startx To 20
                c(ii - 1, 0) = tmp - 1
                If lay1(start, x) = tmp Then

                    jj = jj + 1
                Else
                    c(ii - 1, 1) = jj
                    tmp = lay1(start, x)
                    ii = ii + 1
                    jj = 1
                End If

            Next
        Next
        ' The last run is closed by the end of the grid, not by a change of tile.
        c(ii - 1, 0) = tmp - 1
        c(ii - 1, 1) = jj
        ' A trailing run of empty cells is dropped, so that example exports 2 runs: 2,{3,2,5,1}.
        If c(ii - 1, 0) = -1 Then ii = ii - 1
        RichTextBox1.Text = RichTextBox1.Text + ii.ToString + ",{"
        For x = 0 To ii - 1
            RichTextBox1.Text = RichTextBox1.Text + (c(x, 0) + 1).ToString + "," + c(x, 1).ToString + ","
        Next
        RichTextBox1.Text = RichTextBox1.Text.TrimEnd(","c) + "},"

        jj = 0
        lay2block = "{"
        ' Layer 2 is sparse, so each nonzero cell is listed as value, x, y in column-major order,
        ' and jj counts them.
        For x = 0 To 20
            For y = 0 To 12
                If Not lay2(x, y) = 0 Then
                    lay2block = lay2block + lay2(x, y).ToString + "," + x.ToString + "," + y.ToString + ","
                    jj = jj + 1
                End If
            Next
        Next
        ' TrimEnd drops the last comma; with no entries the block becomes {}.
        lay2block = lay2block.TrimEnd(","c) + "},"
        RichTextBox1.Text = RichTextBox1.Text + jj.ToString + "," + lay2block
        RichTextBox1.Text = RichTextBox1.Text + walkcnt.ToString + ",{"
        For x = 0 To walkcnt - 1
            RichTextBox1.Text = RichTextBox1.Text + walk(x, 0).ToString + "," + walk(x, 1).ToString + "," + walk(x, 2).ToString + "," + walk(x, 3).ToString + ","
        Next
        RichTextBox1.Text = RichTextBox1.Text.TrimEnd(","c) + "}};"
    End Sub

    ''' <summary>
    ''' Handles PictureBox2.MouseDown: picks the clicked layer-1 tile as PictureBox2_MouseDown does,
    ''' but clears the preview first.
    ''' </summary>
    Private Sub PictureBox2_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown

        Dim g As Graphics = curpic.CreateGraphics
        Dim rectx As Rectangle
        Dim trect As Rectangle
        Dim x As Double
        Dim y As Double
        x = Math.Truncate(e.X / tilew)
        y = Math.Truncate(e.Y / tilew)
        rectx.X = x * tilew
        rectx.Y = y * tilew
        rectx.Width = tilew
        rectx.Height = tilew
        trect.X = 0
        trect.Y = 0
        trect.Width = tilew * 2
        trect.Height = tilew * 2
        tilenum = y * mapw + x
        g.Clear(Color.Black)
        g.DrawImage(til, trect, rectx, GraphicsUnit.Pixel)
        g.Save()
        act = 1

        Me.Text = "радактирую слой 1"

        Me.Text = tilenum
    End Sub

    ''' <summary>
    ''' Periodically copies mp to the map control, keeping the screen in step with the cached frame.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim g4 As Graphics = map.CreateGraphics
        g4.DrawImage(mp, 0, 0)
        g4.Dispose()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Entering walk mode stores the current act in lastact and fills the preview red; leaving
    ''' restores it. The redraw shows or hides the walk areas, and fillwalk refreshes the list.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            lastact = act
            act = 3
            Dim gx As Graphics = curpic.CreateGraphics
            gx.Clear(Color.Red)

        Else
            act = lastact
        End If

        redraw()
        fillwalk()
    End Sub

    ''' <summary>
    ''' Lists walk entries by zero-based index, so a list position equals the walk row, which the
    ''' other walk handlers use through SelectedIndex.
    ''' </summary>
    Private Sub fillwalk()
        ComboBox1.Items.Clear()
        Dim x As Integer
        For x = 0 To walkcnt - 1
            ComboBox1.Items.Add(x.ToString)
        Next
        ComboBox1.SelectedItem = 0
        ComboBox1.Text = 0
    End Sub

    ''' <summary>
    ''' Copies the chosen entry into the edit boxes and makes it current; curwalk is the index plus
    ''' one so redraw paints it purple.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        xxbox.Text = walk(ComboBox1.SelectedIndex, 0)
        yybox.Text = walk(ComboBox1.SelectedIndex, 1)
        wwbox.Text = walk(ComboBox1.SelectedIndex, 2)
        hhbox.Text = walk(ComboBox1.SelectedIndex, 3)
        curwalk = ComboBox1.SelectedIndex + 1
        redraw()
    End Sub

    ''' <summary>
    ''' Box texts are converted to Integer on assignment; curwalk is briefly the zero-based row,
    ''' then set back to its one-based form.
    ''' </summary>
    Private Sub savwalk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles savwalk.Click
        curwalk = ComboBox1.SelectedIndex
        walk(curwalk, 0) = xxbox.Text
        walk(curwalk, 1) = yybox.Text
        walk(curwalk, 2) = wwbox.Text
        walk(curwalk, 3) = hhbox.Text
        curwalk = ComboBox1.SelectedIndex + 1
        redraw()
    End Sub

    ''' <summary>
    ''' Deletes the selected walk entry, then shrinks walkcnt and rebuilds the list and the picture.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim x As Integer
        ' Later entries move up one place; the last step brings up the empty entry past the end.
        For x = ComboBox1.SelectedIndex To walkcnt - 1
            walk(x, 0) = walk(x + 1, 0)
            walk(x, 1) = walk(x + 1, 1)
            walk(x, 2) = walk(x + 1, 2)
            walk(x, 3) = walk(x + 1, 3)
        Next
        walkcnt = walkcnt - 1
        fillwalk()
        redraw()
    End Sub

    ''' <summary>
    ''' Parses text in the Button1 layout back into lay1, lay2 and walk. Braces become angle
    ''' brackets so the pattern &lt;[^&gt;]*&gt; matches up to each first closing mark. The first
    ''' match therefore runs from the outer opening to the end of the run list, and the next two are
    ''' the layer-2 and walk blocks.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim tp As String = RichTextBox2.Text
        tp = tp.Replace("{", "<")
        tp = tp.Replace("}", ">")
        Dim obj1 As New Regex("<[^>]*>")
        Dim obj2 As New Regex("\d+")
        ' Matches the counts sitting between blocks, as in >,7,< after the swap: the first is the
        ' layer-2 count, the second the walk count.
        Dim obj3 As New Regex(">,\d+,<")
        Dim rez1 As MatchCollection = obj1.Matches(tp)
        Dim rez2 As MatchCollection = obj2.Matches(rez1.Item(0).Value)
        Dim px As Integer = rez2(1).Value  'Координата x стартового тайла
        Dim py As Integer = rez2(2).Value  'Координата y стартового тайла

        Dim x As Integer, y As Integer
        Dim count As Integer = rez2(3).Value
        ' Dropping the outer opening lets the block pattern find the run list itself, and dropping
        ' its own opening leaves just the numbers.
        Dim ksrez As String = Strings.Right(rez1(0).Value, rez1(0).Value.Length - 1)
        rez2 = obj1.Matches(ksrez)  'отрезаем первые 4 числа 0,x,y,count
        ksrez = Strings.Right(rez2(0).Value, rez2(0).Value.Length - 1)   'отрезаем начальный символ (
        rez2 = obj2.Matches(ksrez)  'способ строит регулярное выражение для поиска чисел
        Dim tx As Integer, ty As Integer  'временные переменные для прохода по уровню
        tx = px : ty = py
        ' Numbers come in (value, length) pairs; for count 0 the loop does not run. A run of
        ' length 3 starting at column 19 with px 0 fills (19, y) and (20, y), then wraps to (0,
        ' y+1).
        For x = 0 To (count - 1) * 2 Step 2 ' Кол-во блоков тайлов
            For y = 0 To rez2(x + 1).Value - 1 'цикл в "длину" тайла
                lay1(tx, ty) = rez2(x).Value ' цвет тайла
                tx = tx + 1 'увеличили счетчик
                If tx > 20 Then
                    tx = px : ty = ty + 1 'возвращаем на начало строки, увеличиваем y
                End If
            Next
        Next
        rez2 = obj3.Matches(tp)
        Dim lay2count As Integer = rez2(0).Value.Replace(">", "").Replace("<", "").Replace(",", "")
        Dim walkcount As Integer = rez2(1).Value.Replace(">", "").Replace("<", "").Replace(",", "")  'Разобрались
        rez2 = obj2.Matches(rez1.Item(1).Value)   'Берем тайлы для 2го уровня из 3го блока текста
        ' Each triple is value, x, y, so the value goes to lay2 at that cell.
        For x = 0 To (lay2count - 1) * 3 Step 3
            lay2(rez2(x + 1).Value, rez2(x + 2).Value) = rez2(x).Value
        Next
        rez2 = obj2.Matches(rez1.Item(2).Value)   'Берем walkable из 4го блока текста
        walkcnt = walkcount
        ' x steps by 4, so x/4 is the exact entry number.
        For x = 0 To (walkcount - 1) * 4 Step 4
            walk((x / 4), 0) = rez2(x).Value
            walk((x / 4), 1) = rez2(x + 1).Value
            walk((x / 4), 2) = rez2(x + 2).Value
            walk((x / 4), 3) = rez2(x + 3).Value
        Next

        curwalk = 0
        redraw()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    ''' <summary>
    ''' Formats one trigger record as a brace-wrapped, comma-separated list in RichTextBox3. Text
    ''' boxes are copied as typed, and each checkbox becomes 1 or 0, in the order written here.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim massive As String = "{"
        massive = massive + trig_x.Text + ","
        massive = massive + trig_y.Text + ","
        massive = massive + trig_w.Text + ","
        massive = massive + trig_h.Text + ","
        If trig_walk.Checked Then massive = massive + "1,"
        If Not trig_walk.Checked Then massive = massive + "0,"
        massive = massive + trig_item_needed.Text + ","
        If trig_active.Checked Then massive = massive + "1,"
        If Not trig_active.Checked Then massive = massive + "0,"
        If trig_on.Checked Then massive = massive + "1,"
        If Not trig_on.Checked Then massive = massive + "0,"
        If trig_walk_change.Checked Then massive = massive + "1,"
        If Not trig_walk_change.Checked Then massive = massive + "0,"
        massive = massive + trig_text_touch.Text + ","
        If trig_text_sayed.Checked Then massive = massive + "1,"
        If Not trig_text_sayed.Checked Then massive = massive + "0,"
        massive = massive + trig_text_wrong.Text + ","
        massive = massive + trig_text_active.Text + ","
        massive = massive + trig_item_or_teleport.Text + ","
        massive = massive + trig_room_or_item_number.Text + ","
        massive = massive + trig_x_exit.Text + ","
        massive = massive + trig_y_exit.Text + ","
        massive = massive + trig_picture_unactive.Text + ","
        massive = massive + trig_picture_active.Text + "}"
        RichTextBox3.Text = massive
    End Sub

    Private Sub map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles map.Click

    End Sub
End Class
