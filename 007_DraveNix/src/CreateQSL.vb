''' <summary>
''' Builds a QSL card image on QSLPanel: buttons add PictureBox and Label children, each is listed
''' as a numbered layer, and the user drags them around before the panel is rendered to a bitmap
''' file. Dragging shares two fields: MouseDown on a child sets currentControl and the grab offset,
''' MouseMove repositions that control, and MouseUp clears both. Every insert also clears them, so a
''' new child is never picked up by an unfinished drag. A timer keeps the call and QSO text boxes
''' copied from other forms, and the cancel button disposes every child and empties the layer list.
''' </summary>
Public Class CreateQSL

    Private Sub BtnSaveImage_Click(sender As Object, e As EventArgs) Handles BtnSaveImage.Click
        For Each ctrl As Control In QSLPanel.Controls
            ctrl.BringToFront()
        Next
        ' Forces a repaint so the capture below reflects the current z-order.
        QSLPanel.Refresh()
        Dim page = New Bitmap(QSLPanel.Width, QSLPanel.Height)
        QSLPanel.DrawWithChildren(page, New Rectangle(0, 0, page.Width, page.Height))
        ' The relative path resolves against the process's current working directory, so each save
        ' writes to the same file there.
        page.Save("./QSL_CREATE.bmp", System.Drawing.Imaging.ImageFormat.Bmp)
        page.Dispose()
        OpenFileDialog1.SafeFileName.Clone()

        For Each ctrl As Control In QSLPanel.Controls
            ctrl.BringToFront()
        Next
        QSLPanel.Refresh()
    End Sub


    Private Sub btnInsertImage_Click(sender As Object, e As EventArgs) Handles btnInsertImage.Click
        Dim result = OpenFileDialog1.ShowDialog

        ' Only Cancel aborts; any other dialog result goes on to load the chosen file.
        If result = (DialogResult.Cancel) Then Exit Sub

        Dim picaux = New PictureBox
        ' Image.FromFile keeps the file locked until the Image is disposed, which btncancel_Click
        ' does.
        picaux.Image = Image.FromFile(OpenFileDialog1.FileName)
        picaux.Location = PointToClient(New Point(QSLPanel.Location.X + 100, QSLPanel.Location.Y + 100))
        picaux.Height = 400
        picaux.Width = 600
        picaux.SizeMode = PictureBoxSizeMode.StretchImage

        ' New children start at the panel's top-left corner, in panel client coordinates.
        picaux.Location = Point.Empty

        AddHandler picaux.MouseMove, AddressOf control_Event_MouseMove
        AddHandler picaux.MouseDown, AddressOf control_Event_MouseDown
        AddHandler picaux.MouseUp, AddressOf Control_Event_MouseUp
        QSLPanel.Controls.Add(picaux)

        picaux.BringToFront()

        ' The layer label uses only the file name, for example "Layer 3: logo.png".
        AddMyLayerToList(picaux, System.IO.Path.GetFileName(OpenFileDialog1.FileName))
        currentControl = Nothing
        dragPoint = New Point()
    End Sub

    ''' <summary>
    ''' Maps each layer key to its control; LayerList shows the same keys in insertion order.
    ''' </summary>
    Private LayerHasMap As New Hashtable
    Private LayerNumber As Integer = 1
    Private Sub AddMyLayerToList(control As Control, value As String)
        Dim key = "Layer " + LayerNumber.ToString + ": " + value

        LayerHasMap.Add(key, control)
        LayerList.Items.Add(key)
        LayerNumber += 1
    End Sub

    Private currentControl As Control = Nothing
    Private dragPoint As New Point()

    ''' <summary>
    ''' Also wired to the form itself, so releasing the button anywhere ends the drag.
    ''' </summary>
    Private Sub Control_Event_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        currentControl = Nothing
        dragPoint = New Point()
    End Sub

    Private Sub control_Event_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' The form's own MouseDown arrives with the form as sender and is ignored, so only
        ' inserted pictures and labels can be grabbed.
        If TypeOf sender Is System.Windows.Forms.PictureBox Or TypeOf sender Is System.Windows.Forms.Label Then
            currentControl = DirectCast(sender, Control)
            currentControl.BringToFront()
            ' Stores where the cursor sits inside the control, so the control does not jump to the
            ' cursor on the first move.
            dragPoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub control_Event_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If currentControl IsNot Nothing Then
            ' Cursor.Position is in screen coordinates and is converted relative to the panel's
            ' client area; the grab offset from MouseDown is then subtracted.
            Dim dragScreenPosition As Point = QSLPanel.PointToClient(Cursor.Position)
            ' Example: grabbed at (10, 5) inside a label with the cursor at panel point (200,
            ' 150), the label moves to (190, 145), keeping the grab point under the cursor.
            currentControl.Location = New Point(dragScreenPosition.X - dragPoint.X, dragScreenPosition.Y - dragPoint.Y)
        End If
    End Sub
    Private Sub BtnInsertText_Click(sender As Object, e As EventArgs) Handles BtnInsertText.Click

        Dim textaux = New Label

        textaux.Location = PointToClient(New Point(QSLPanel.Location.X + 500, QSLPanel.Location.Y + 500))
        ' Empty or non-numeric text leaves the default size.
        Dim size As Integer
        ' TextBox5 sets the height and TextBox4 the width.
        If Integer.TryParse(TextBox5.Text, size) Then textaux.Height = size
        If Integer.TryParse(TextBox4.Text, size) Then textaux.Width = size
        textaux.Text = TextBox3.Text.ToString
        ' The NumericUpDown minimum is 0 by default, and a Font of size 0 throws
        ' ArgumentException, so 0 keeps the default font.
        If NumericUpDown2.Value > 0 Then textaux.Font = New Font("Arial", Convert.ToSingle(NumericUpDown2.Value))
        ' Black on white, unlike the call-sign label, which keeps the default background.
        textaux.ForeColor = Color.Black
        textaux.BackColor = Color.White

        textaux.Location = Point.Empty

        AddHandler textaux.MouseMove, AddressOf control_Event_MouseMove
        AddHandler textaux.MouseDown, AddressOf control_Event_MouseDown
        AddHandler textaux.MouseUp, AddressOf Control_Event_MouseUp

        QSLPanel.Controls.Add(textaux)

        textaux.BringToFront()

        AddMyLayerToList(textaux, "Text")
        currentControl = Nothing
        dragPoint = New Point()
    End Sub

    Private Sub BtninsertCall_Click(sender As Object, e As EventArgs) Handles BtninsertCall.Click

        Dim textaux = New Label

        textaux.Location = PointToClient(New Point(QSLPanel.Location.X + 500, QSLPanel.Location.Y + 500))
        Dim size As Integer
        ' TextBox2 sets the height and TextBox1 the width.
        If Integer.TryParse(TextBox2.Text, size) Then textaux.Height = size
        If Integer.TryParse(TextBox1.Text, size) Then textaux.Width = size
        textaux.Text = TextBoxCall.Text
        ' Same guard as in BtnInsertText_Click, since a size of zero would throw.
        If NumericUpDown1.Value > 0 Then textaux.Font = New Font("Arial", Convert.ToSingle(NumericUpDown1.Value))
        textaux.ForeColor = Color.Black

        textaux.Location = Point.Empty

        AddHandler textaux.MouseMove, AddressOf control_Event_MouseMove
        AddHandler textaux.MouseDown, AddressOf control_Event_MouseDown
        AddHandler textaux.MouseUp, AddressOf Control_Event_MouseUp

        QSLPanel.Controls.Add(textaux)
        textaux.BringToFront()

        AddMyLayerToList(textaux, "Text")
        currentControl = Nothing
        dragPoint = New Point()
    End Sub


    Private Sub BtnInfoQSO_Click(sender As Object, e As EventArgs) Handles BtnInfoQSO.Click
        Dim textaux = New Label

        textaux.Location = PointToClient(New Point(QSLPanel.Location.X + 500, QSLPanel.Location.Y + 500))
        ' Fixed 600 by 50 with Arial 11. Unlike the other inserts, the location is not reset to
        ' the top-left, so it keeps the value computed above.
        textaux.Height = 50
        textaux.Width = 600
        textaux.Text = TextBoxiNFOQso.Text
        textaux.Font = New Font("Arial", 11)

        textaux.ForeColor = Color.Black

        AddHandler textaux.MouseMove, AddressOf control_Event_MouseMove
        AddHandler textaux.MouseDown, AddressOf control_Event_MouseDown
        AddHandler textaux.MouseUp, AddressOf Control_Event_MouseUp
        QSLPanel.Controls.Add(textaux)
        textaux.BringToFront()
        AddMyLayerToList(textaux, "Text")
        currentControl = Nothing
        dragPoint = New Point()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick


        ' Each tick overwrites both boxes, so hand edits to them last only until the next tick.
        TextBoxCall.Text = NewLogSQLite.TXTMYCalsign.Text
        TextBoxiNFOQso.Text = Emailmain.TxtBody.Text
    End Sub

    Private Sub CreateQSL_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Without this the two text boxes are never filled from the other forms.
        Timer1.Start()
    End Sub

    Private Sub Btnimage2_Click(sender As Object, e As EventArgs) Handles Btnimage2.Click
        Dim result = OpenFileDialog1.ShowDialog

        If result = (DialogResult.Cancel) Then Exit Sub

        Dim picaux = New PictureBox
        picaux.Image = Image.FromFile(OpenFileDialog1.FileName)
        picaux.Location = PointToClient(New Point(QSLPanel.Location.X + 100, QSLPanel.Location.Y + 100))
        Dim size As Integer
        ' Same as btnInsertImage_Click, except that TextBox7 and TextBox6 may set the height and
        ' width; otherwise the PictureBox default size stays.
        If Integer.TryParse(TextBox7.Text, size) Then picaux.Height = size
        If Integer.TryParse(TextBox6.Text, size) Then picaux.Width = size
        picaux.SizeMode = PictureBoxSizeMode.StretchImage

        picaux.Location = Point.Empty

        AddHandler picaux.MouseMove, AddressOf control_Event_MouseMove
        AddHandler picaux.MouseDown, AddressOf control_Event_MouseDown
        AddHandler picaux.MouseUp, AddressOf Control_Event_MouseUp

        QSLPanel.Controls.Add(picaux)
        picaux.BringToFront()
        AddMyLayerToList(picaux, System.IO.Path.GetFileName(OpenFileDialog1.FileName))
        currentControl = Nothing
        dragPoint = New Point()
    End Sub

    ''' <summary>
    ''' LayerNumber keeps counting, so the next layer is not
    ''' numbered 1.
    ''' </summary>
    Private Sub btncancel_Click(sender As Object, e As EventArgs) Handles btncancel.Click
        ' Takes a snapshot first because Clear empties the collection. An empty panel gives a
        ' zero-length array (upper bound -1), so the loop does nothing.
        Dim removed(QSLPanel.Controls.Count - 1) As Control
        QSLPanel.Controls.CopyTo(removed, 0)
        ' Clear detaches the children without disposing them, so the loop disposes each one
        ' itself.
        QSLPanel.Controls.Clear()
        For Each ctrl As Control In removed
            ' Disposing the image releases the file lock taken by Image.FromFile.
            If TypeOf ctrl Is PictureBox AndAlso DirectCast(ctrl, PictureBox).Image IsNot Nothing Then DirectCast(ctrl, PictureBox).Image.Dispose()
            ctrl.Dispose()
        Next
        ' Emptied so that neither the map nor the list keeps references to disposed controls.
        LayerHasMap.Clear()
        LayerList.Items.Clear()
        ' The timer refills this box on its next tick.
        TextBoxCall.Clear()

    End Sub


End Class
