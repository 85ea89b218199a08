''' <summary>
''' One test a job of the editor (shared/JOBS.md), each through Form1 as a user drives it. A map
''' cell (cx, cy) is clicked at pixel (cx * 32 + 5, cy * 32 + 5).
''' </summary>
Public Class JobTests
    ''' <summary>
    ''' Every saved room starts with this prefix, followed by a brace block: a leading 0, start x,
    ''' start y, run count, the layer 1 runs, layer 2 count and triples, walk count and rectangles.
    ''' </summary>
    Const Head As String = "static struct room r1="

    <Fact>
    Public Sub StartShowsBothSheetsAndTheSampleRoom()
        Using f = Open()
            Assert.Equal(Imaging.ImageFormat.Bmp, f.PictureBox2.Image.RawFormat)
            Assert.Equal(Imaging.ImageFormat.Png, f.PictureBox1.Image.RawFormat)
            Assert.Equal(New Size(256, 256), f.PictureBox2.Image.Size)
            Assert.Equal(New Size(256, 256), f.PictureBox1.Image.Size)
            ' The sample room has layer 1 runs from start (2,1): tile 5 for three cells, then tile
            ' 7 for one. Layer 2 has tile 9 at (4,4), and there is one walk rectangle (2,2,3,1).
            Assert.Equal(Head + "{0,2,1,2,{5,3,7,1},1,{9,4,4},1,{2,2,3,1}};", f.RichTextBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PickOnLayer1SheetShowsIndexAndPaintsIndexPlusOne()
        Using f = Open()
            ' Sheet tiles are 16 pixels, 16 to a row, so (50,20) is column 3, row 1, and index
            ' 1*16+3 = 19.
            Down(f.PictureBox2, 50, 20)
            Assert.Equal("19", f.Text)
            ' (37,69) is cell (1,2), so the save starts there with one run of tile 20, length 1.
            Down(f.map, 37, 69)
            Assert.Equal(Head + "{0,1,2,1,{20,1},0,{},0,{}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub PickOnLayer2SheetShowsIndexAndPaintsLayer2()
        Using f = Open()
            Down(f.PictureBox1, 50, 20)
            Assert.Equal("радактирую слой 2 19", f.Text)
            Down(f.map, 37, 69)
            ' A layer 2 tile is saved as a tile,x,y triple rather than as a run, and layer 1 stays
            ' empty.
            Assert.Equal(Head + "{0,0,0,0,{},1,{20,1,2},0,{}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub LeftClickPaintsTheCellAndRightClickClearsIt()
        Using f = Open()
            Down(f.PictureBox2, 5, 5)
            Down(f.map, 100, 50)
            Down(f.map, 70, 40)
            ' Index 0 paints tile 1 in cells (2,1) and (3,1). The run starts at the leftmost
            ' painted cell, not the first one clicked.
            Assert.Equal(Head + "{0,2,1,1,{1,2},0,{},0,{}};", Saved(f))
            Down(f.map, 100, 50, MouseButtons.Right)
            ' Clearing the last cell turns it into a trailing empty run, which the save leaves
            ' out, so only {1,1} remains.
            Assert.Equal(Head + "{0,2,1,1,{1,1},0,{},0,{}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub HoverShowsTheCellAndDragsPaintAndErase()
        Using f = Open()
            Move(f.map, 70, 40, MouseButtons.None)
            ' With no button held, a move shows the cell under the pointer as x,y in the title.
            Assert.Equal("2,1", f.Text)
            Down(f.PictureBox2, 5, 5)
            Move(f.map, 5, 5, MouseButtons.Left)
            Move(f.map, 37, 5, MouseButtons.Left)
            Move(f.map, 69, 5, MouseButtons.Left)
            ' A left-button drag paints each cell it passes over, here (0,0) to (2,0), as one run
            ' of length 3.
            Assert.Equal(Head + "{0,0,0,1,{1,3},0,{},0,{}};", Saved(f))
            Move(f.map, 37, 5, MouseButtons.Right)
            ' An empty cell in the middle of the row is kept as a run of tile 0, which splits the
            ' row into three runs.
            Assert.Equal(Head + "{0,0,0,3,{1,1,0,1,1,1},0,{},0,{}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub WalkModeAddsRectanglesAndReturnsToThePaintedLayer()
        Using f = Open()
            Down(f.PictureBox1, 5, 5)
            f.CheckBox1.Checked = True
            ' In walk mode each click adds a 1 by 1 rectangle at the cell instead of painting a
            ' tile.
            Down(f.map, 37, 69)
            Down(f.map, 101, 5)
            f.CheckBox1.Checked = False
            Assert.Equal(2, f.ComboBox1.Items.Count)
            ' After walk mode is turned off, clicks paint with the last sheet picked, here layer
            ' 2.
            Down(f.map, 5, 5)
            Assert.Equal(Head + "{0,0,0,0,{},1,{1,0,0},2,{1,2,1,1,3,0,1,1}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub ChosenWalkRectangleFillsTheBoxesAndSaveWritesThemBack()
        Using f = Open()
            f.CheckBox1.Checked = True
            Down(f.map, 37, 69)
            Down(f.map, 101, 5)
            f.CheckBox1.Checked = False
            f.ComboBox1.SelectedIndex = 1
            ' Choosing entry 1 fills the boxes with the second rectangle, the one at (3,0).
            Assert.Equal({"3", "0", "1", "1"}, {f.xxbox.Text, f.yybox.Text, f.wwbox.Text, f.hhbox.Text})
            f.wwbox.Text = "4"
            Click(f.savwalk)
            Assert.EndsWith(",2,{1,2,1,1,3,0,4,1}};", Saved(f))
            f.hhbox.Text = "x"
            ' A height that is not a number makes the save throw when the text is converted.
            Assert.Throws(Of InvalidCastException)(Sub() Click(f.savwalk))
        End Using
    End Sub

    <Fact>
    Public Sub DelRemovesTheChosenWalkRectangle()
        Using f = Open()
            f.CheckBox1.Checked = True
            Down(f.map, 5, 5)
            Down(f.map, 37, 5)
            Down(f.map, 69, 5)
            f.CheckBox1.Checked = False
            f.ComboBox1.SelectedIndex = 1
            Click(f.Button2)
            Assert.Equal(2, f.ComboBox1.Items.Count)
            ' Removing entry 1 drops the rectangle at (1,0) and keeps (0,0) and (2,0) in order.
            Assert.Equal(Head + "{0,0,0,0,{},0,{},2,{0,0,1,1,2,0,1,1}};", Saved(f))
        End Using
    End Sub

    ''' <summary>
    ''' Start x comes from the tile in row 2 and start y from the one in row 1; the empty run after
    ''' the row 1 tile carries on into row 2, and the empty run at the end is left out.
    ''' </summary>
    <Fact>
    Public Sub SaveWritesTheRoomAsCInitializerText()
        Using f = Open()
            Down(f.PictureBox2, 37, 5)
            Down(f.map, 69, 69)
            Down(f.PictureBox2, 101, 5)
            Down(f.map, 133, 37)
            Down(f.PictureBox1, 133, 5)
            Down(f.map, 165, 101)
            f.CheckBox1.Checked = True
            Down(f.map, 37, 37)
            ' From start (2,1): two empty cells, then tile 7 at (4,1). Next come sixteen empties
            ' for columns 5 to 20, then tile 3 at (2,2).
            Assert.Equal(Head + "{0,2,1,4,{0,2,7,1,0,16,3,1},1,{9,5,3},1,{1,1,1,1}};", Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub RoomWithOnlyLayer1TilesSavesEmptyBlocksAndLoadsBack()
        Dim text As String
        Using f = Open()
            Down(f.PictureBox2, 50, 20)
            Down(f.map, 69, 37)
            text = Saved(f)
            Assert.Equal(Head + "{0,2,1,1,{20,1},0,{},0,{}};", text)
        End Using
        Using f = Open()
            f.RichTextBox2.Text = text
            ' The load reads the text back into the grid, so the empty layer 2 and walk blocks
            ' save as 0,{} again.
            Click(f.Button3)
            Assert.Equal(text, Saved(f))
        End Using
    End Sub

    ''' <summary>The runs wrap from column 20 back to start x and end on the grid's last cell.</summary>
    <Fact>
    Public Sub LoadedRoomSavesBackTheSameText()
        ' The start is (19,11), so the tile 5 run of three wraps after column 20 to (19,12).
        Dim text As String = Head + "{0,19,11,2,{5,3,7,1},1,{9,4,4},1,{2,2,3,1}};"
        Using f = Open()
            f.RichTextBox2.Text = text
            Click(f.Button3)
            Assert.Equal(text, Saved(f))
        End Using
    End Sub

    <Fact>
    Public Sub TriggerSaveWritesNineteenValuesInOrder()
        Using f = Open()
            Dim boxes = {f.trig_x, f.trig_y, f.trig_w, f.trig_h, f.trig_item_needed, f.trig_text_touch, f.trig_text_wrong,
                         f.trig_text_active, f.trig_item_or_teleport, f.trig_room_or_item_number, f.trig_x_exit,
                         f.trig_y_exit, f.trig_picture_unactive, f.trig_picture_active}
            For i = 0 To boxes.Length - 1
                boxes(i).Text = (i + 1).ToString
            Next
            ' The emptied box leaves nothing between two commas in the output.
            f.trig_text_wrong.Text = ""
            f.trig_walk.Checked = False
            f.trig_on.Checked = True
            f.trig_text_sayed.Checked = True
            Click(f.Button4)
            ' The fourteen box values come out in order, with flag values as 0 or 1 between them.
            Assert.Equal("{1,2,3,4,0,5,1,1,0,6,1,,8,9,10,11,12,13,14}", f.RichTextBox3.Text)
        End Using
    End Sub

    ''' <summary>Reads the map's picture, the form's bitmap mp, where the three overlap.</summary>
    <Fact>
    Public Sub MapShowsLayer2OverLayer1AndWalkRectanglesOverBoth()
        Using f = Open()
            Down(f.PictureBox2, 5, 5)
            Down(f.map, 5, 5)
            Down(f.map, 37, 5)
            Down(f.map, 69, 5)
            Down(f.PictureBox1, 5, 5)
            Down(f.map, 37, 5)
            Down(f.map, 69, 5)
            f.CheckBox1.Checked = True
            Down(f.map, 69, 5)
            ' The map bitmap is private, so reflection reads it.
            Dim mp As Bitmap = GetType(Form1).GetField("mp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)
            Assert.Equal(CType(f.PictureBox2.Image, Bitmap).GetPixel(0, 0).ToArgb, mp.GetPixel(16, 16).ToArgb)
            Assert.Equal(CType(f.PictureBox1.Image, Bitmap).GetPixel(0, 0).ToArgb, mp.GetPixel(48, 16).ToArgb)
            ' Cell (2,0) has tiles on both layers and a walk rectangle, and the rectangle's purple
            ' is drawn over them.
            Assert.Equal(Color.Purple.ToArgb, mp.GetPixel(80, 16).ToArgb)
        End Using
    End Sub
End Class
