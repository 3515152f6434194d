' Turns dispatch scenery files in the working folder on and off by renaming them, and previews
' each dispatch's map and document. A dispatch is known by the first five characters of its file
' names: files ending in ".bgl" are active and listed in ListBox2, and files ending in ".bgl.off"
' are inactive and listed in ListBox1. Load fills both lists from the folder once. After that,
' each move handler renames the files on disk and moves the list entry itself, so the lists and
' the folder stay in step without a rescan. The flagPB field records whether the picture box shows
' the overview image (0) or a dispatch map (1), and PictureBox1_Click reads it.
Imports System.IO

Public Class Form4
    ''' <summary>
    ''' Read once when the form is created. Dir and RenameFile below are given bare file names,
    ''' which resolve against the process's current directory, so the lists match the folder only
    ''' while that directory is unchanged.
    ''' </summary>
    Dim directory = My.Computer.FileSystem.CurrentDirectory
    ''' <summary>
    ''' 0 while PictureBox1 shows the overview image and 1 while it shows a dispatch map. Button7
    ''' and Button11 set it to 1, and Button10 sets it back to 0.
    ''' </summary>
    Dim flagPB As Integer = 0

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Manual placement is needed for the next line's location to take effect; the form opens
        ' at the top-left corner of the working area of its screen.
        StartPosition = FormStartPosition.Manual
        Me.Location = Screen.GetWorkingArea(Me).Location

        Me.Size = New System.Drawing.Size(1550, 900)

        Dim myProcesses() As Process
        'See if FSX is running
        myProcesses = Process.GetProcessesByName("fsx")
        ' Each of the two process-name checks on its own shows a message and closes the form.
        If myProcesses.Count > 0 Then
            MessageBox.Show("Please Close FSX/Prepar3D before running the VELVETIA Dispatch Selector")
            Me.Close()

        End If

        'See if P3D is running
        myProcesses = Process.GetProcessesByName("prepar3d")
        If myProcesses.Count > 0 Then
            MessageBox.Show("Please Close Prepar3D before running the VELVETIA Dispatch Selector")
            Me.Close()

        End If

        ' Tooltips start off and are switched only through CheckBox1.
        ToolTip1.Active = False

        Dim FS As FileStream = New FileStream("medfackmz_large.jpg", FileMode.Open, FileAccess.Read)
        ' Shows a copy, since an image read from a stream needs that stream open for as long as it
        ' is drawn.
        Using map As Image = Image.FromStream(FS)
            PictureBox1.Image = New Bitmap(map)
        End Using
        FS.Close()

        Me.BackColor = Color.AntiqueWhite
        Label1.BackColor = Color.AntiqueWhite
        Label1.ForeColor = Color.Red
        Button1.BackColor = Color.LimeGreen
        Button2.BackColor = Color.LightGreen
        Button3.BackColor = Color.LightPink
        Button4.BackColor = Color.IndianRed
        Button5.BackColor = Color.PowderBlue
        Button7.BackColor = Color.LightGreen
        Button8.BackColor = Color.LightGreen
        Button9.BackColor = Color.LightGreen

        Button11.BackColor = Color.LightPink
        Button12.BackColor = Color.LightPink
        Button13.BackColor = Color.LightPink

        Button6.BackColor = Color.LightPink

        ListBox1.BackColor = Color.IndianRed
        ListBox2.BackColor = Color.LimeGreen

        Label6.Text = ""

        ListBox1.SelectionMode = SelectionMode.MultiExtended
        ListBox2.SelectionMode = SelectionMode.MultiExtended

        ' Files ending in ".bgl.off" are inactive dispatches and go in the left list; plain ".bgl"
        ' files below are active and go in the right list. Both searches look only in this folder,
        ' as the renames do.
        Dim di As New IO.DirectoryInfo(directory)
        Dim aryFi As IO.FileInfo() = di.GetFiles("E*_scenery.bgl.off", SearchOption.TopDirectoryOnly)
        Dim fi As IO.FileInfo
        Dim filename As String
        Dim shortname As String

        For Each fi In aryFi
            filename = fi.Name()
            ' The search pattern forces every name to be at least 13 characters long, so taking
            ' five is always in range: "E0012_scenery.bgl.off" lists as "E0012".
            shortname = filename.Substring(0, 5)
            Me.ListBox1.Items.Add(shortname)
        Next

        Dim di2 As New IO.DirectoryInfo(directory)
        Dim aryFi2 As IO.FileInfo() = di2.GetFiles("E*_scenery.bgl", SearchOption.TopDirectoryOnly)
        Dim fi2 As IO.FileInfo
        Dim filename2 As String
        Dim shortname2 As String

        For Each fi2 In aryFi2
            filename2 = fi2.Name()
            shortname2 = filename2.Substring(0, 5)
            Me.ListBox2.Items.Add(shortname2)
        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        Dim str As String
        Dim t As Integer
        ' Selects every inactive entry, so the move below works like Button2 applied to the whole
        ' list.
        For i = 0 To ListBox1.Items.Count - 1 Step 1
            ListBox1.SetSelected(i, True)
        Next

        ' With nothing selected, SelectedItem is Nothing, and VB's = treats that as equal to an
        ' empty string, so this catches an empty list.
        If ListBox1.SelectedItem = String.Empty Then
            MessageBox.Show("No Inactive Dispatches!")
            Exit Sub
        End If

        ' Walks from the last selected index down to 0 because removing an entry shrinks
        ' SelectedItems. With three selected, removing index 2 leaves indexes 1 and 0 still valid.
        For t = ListBox1.SelectedItems.Count - 1 To 0 Step -1
            Me.ListBox2.Items.Add(ListBox1.SelectedItems(t))
            ' The wildcard after the prefix matches every inactive file of that dispatch, for
            ' example both its scenery file and its reception file.
            str = ListBox1.SelectedItems(t) & "*.bgl.off"
            Dim new_file_name As String
            Dim file As String
            Dim flag As Integer = 0
            Do
                ' Dir called with a pattern starts a fresh search each time. Because each renamed
                ' file no longer ends in ".off", the next call finds the next one, and the empty
                ' result ends the loop.
                file = Dir(str)
                If Len(file) > 0 Then
                    ' Drops the last four characters ".off": "E0012_scenery.bgl.off" (21
                    ' characters) becomes "E0012_scenery.bgl".
                    new_file_name = file.Remove(file.Length - 4)
                    My.Computer.FileSystem.RenameFile(file, new_file_name)
                Else
                    flag = 1
                End If
            Loop Until flag = 1
            ' The entry is removed only after all its files are renamed, so a failed rename leaves
            ' it in both lists.
            ListBox1.Items.Remove(ListBox1.SelectedItems(t))
        Next

        ' Setting Sorted re-sorts the entries that were appended at the end during the move.
        ListBox1.Sorted = True
        ListBox2.Sorted = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim j As Integer
        ' Unlike Button1, this moves only the user's selection, and it uses the same empty check
        ' on SelectedItem.
        If ListBox1.SelectedItem = String.Empty Then
            MessageBox.Show("No Items Selected!")
            Exit Sub
        End If
        For j = ListBox1.SelectedItems.Count - 1 To 0 Step -1
            Me.ListBox2.Items.Add(ListBox1.SelectedItems(j))
            Dim str As String
            str = ListBox1.SelectedItems(j) & "*.bgl.off"
            Dim new_file_name As String
            Dim file As String
            Dim flag As Integer = 0
            Do
                file = Dir(str)
                If Len(file) > 0 Then
                    new_file_name = file.Remove(file.Length - 4)
                    My.Computer.FileSystem.RenameFile(file, new_file_name)
                Else
                    flag = 1
                End If
            Loop Until flag = 1
            ListBox1.Items.Remove(ListBox1.SelectedItems(j))
        Next
        ListBox1.Sorted = True
        ListBox2.Sorted = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim j As Integer
        If ListBox2.SelectedItem = String.Empty Then
            MessageBox.Show("No Items Selected!")
            Exit Sub
        End If
        ' Reverse of Button2: each selected active dispatch goes back to the inactive list, and
        ' its files are renamed the other way.
        For j = ListBox2.SelectedItems.Count - 1 To 0 Step -1
            Me.ListBox1.Items.Add(ListBox2.SelectedItems(j))

            Dim str As String
            str = ListBox2.SelectedItems(j) & "*.bgl"
            Dim new_file_name As String
            Dim file As String
            Dim flag As Integer = 0
            Do
                file = Dir(str)
                If Len(file) > 0 Then
                    ' Appends ".off" so the file leaves the active set: "E0012_scenery.bgl"
                    ' becomes "E0012_scenery.bgl.off".
                    new_file_name = file & ".off"
                    My.Computer.FileSystem.RenameFile(file, new_file_name)
                Else
                    flag = 1
                End If
            Loop Until flag = 1
            ListBox2.Items.Remove(ListBox2.SelectedItems(j))
        Next
        ListBox1.Sorted = True
        ListBox2.Sorted = True
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim j As Integer
        Dim i As Integer
        Dim str As String
        ' Selects every active entry, so the loop below deactivates all dispatches.
        For i = 0 To ListBox2.Items.Count - 1 Step 1
            ListBox2.SetSelected(i, True)
        Next

        If ListBox2.SelectedItem = String.Empty Then
            MessageBox.Show("No Active Dispatches!")
            Exit Sub
        End If
        For j = ListBox2.SelectedItems.Count - 1 To 0 Step -1
            Me.ListBox1.Items.Add(ListBox2.SelectedItems(j))
            str = ListBox2.SelectedItems(j) & "*.bgl"

            Dim new_file_name As String
            Dim file As String
            Dim flag As Integer = 0
            Do
                file = Dir(str)
                If Len(file) > 0 Then
                    new_file_name = file & ".off"
                    My.Computer.FileSystem.RenameFile(file, new_file_name)
                Else
                    flag = 1
                End If
            Loop Until flag = 1
            ListBox2.Items.Remove(ListBox2.SelectedItems(j))
        Next
        ListBox1.Sorted = True
        ListBox2.Sorted = True
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        System.Diagnostics.Process.Start("http://dispatch-directory.example/medical_facilities/#dispatches")
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Dim j As Integer
        Dim rand As New Random

        If ListBox1.Items.Count = 0 Then
            MessageBox.Show("No Inactive Dispatches Available!")
            Exit Sub
        End If

        ' Clears any selection first, so exactly one entry ends up highlighted. Nothing is moved;
        ' the user still has to press Button2.
        For j = 0 To ListBox1.Items.Count - 1 Step 1
            ListBox1.SetSelected(j, False)
        Next
        Dim rand1 As Integer
        Dim listCount As Integer
        listCount = ListBox1.Items.Count
        ' Next's upper bound is exclusive, so this yields 1 to listCount, and the next line turns
        ' that into index 0 to listCount-1. With 4 items, it picks an index from 0 to 3.
        rand1 = rand.Next(1, listCount + 1)
        ListBox1.SetSelected(rand1 - 1, True)
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim item_number As Integer
        ' Previewing needs exactly one entry, because the picture box and the label can show only
        ' one dispatch.
        item_number = ListBox2.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")
            Exit Sub
        End If
        If item_number > 1 Then
            MessageBox.Show("More than 1 active dispatch has been selected")
            Exit Sub
        End If

        If item_number = 1 Then
            Dim f As String
            f = ListBox2.SelectedItem.ToString
            ' Each dispatch's map is expected as "<prefix>_map.jpg" in the working folder.
            f = f & "_map.jpg"
            PictureBox1.Load(f)
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBox1.Image = Image.FromFile(f)
            Dim str As String
            Dim file As String
            Dim facility As String
            ' Finds the dispatch's reception file. Its name carries the facility code between the
            ' prefix and "_reception".
            str = ListBox2.SelectedItem & "_*_reception.bgl"
            file = Dir(str)
            ' Takes four characters from position 7, just past the "E0012_" prefix:
            ' "E0012_WXYZ_reception.bgl" gives "WXYZ". If no file matches, Dir returns an empty
            ' string, and so does Mid.
            facility = Mid(file, 7, 4)
            Label6.Text = "Destination Medical Facility:    " & facility
            Label7.Visible = False
            ' Disables the picture-box click, which opens only the overview image.
            flagPB = 1
        End If
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim i As Integer
        Dim f As String
        Dim item_number As Integer
        item_number = ListBox2.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")
            Exit Sub
        End If

        ' Unlike the single preview, this accepts any number of entries and hands each map file to
        ' the shell, which opens it in its associated program.
        For i = ListBox2.SelectedItems.Count - 1 To 0 Step -1
            f = ListBox2.SelectedItems(i)
            f = f & "_map.jpg"
            System.Diagnostics.Process.Start(f)
        Next
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim i As Integer
        Dim f As String
        Dim item_number As Integer
        item_number = ListBox2.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")
            Exit Sub
        End If

        For i = ListBox2.SelectedItems.Count - 1 To 0 Step -1
            f = ListBox2.SelectedItems(i)
            ' Same as Button8, but it opens each dispatch's "<prefix>_dispatch.pdf" document.
            f = f & "_dispatch.pdf"
            System.Diagnostics.Process.Start(f)
        Next
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Restores the overview image the way Load first shows it, copying it so the stream can be
        ' closed.
        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Dim FS As FileStream = New FileStream("medfackmz_large.jpg", FileMode.Open, FileAccess.Read)
        Using map As Image = Image.FromStream(FS)
            PictureBox1.Image = New Bitmap(map)
        End Using
        FS.Close()
        Label6.Text = ""
        Label7.Visible = True
        ' Marks the overview as shown again, so a click on the picture opens it full size.
        flagPB = 0
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")
            Exit Sub
        End If
        If item_number > 1 Then
            MessageBox.Show("More than 1 inactive dispatch has been selected")
            Exit Sub
        End If

        If item_number = 1 Then
            Dim f As String
            ' Mirrors Button7 for the inactive list. The only difference is that the reception
            ' file is searched under its ".bgl.off" name.
            f = ListBox1.SelectedItem.ToString
            f = f & "_map.jpg"
            PictureBox1.Load(f)
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
            PictureBox1.Image = Image.FromFile(f)
            Dim str As String
            Dim file As String
            Dim facility As String
            ' Inactive dispatches have their reception file renamed with ".off", so the pattern
            ' has to include it.
            str = ListBox1.SelectedItem & "_*_reception.bgl.off"
            file = Dir(str)
            facility = Mid(file, 7, 4)
            Label6.Text = "Destination Medical Facility:    " & facility
            Label7.Visible = False
            flagPB = 1
        End If
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Dim i As Integer
        Dim f As String
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")
            Exit Sub
        End If

        ' Mirrors Button8: it opens the map of every selected inactive dispatch.
        For i = ListBox1.SelectedItems.Count - 1 To 0 Step -1
            f = ListBox1.SelectedItems(i)
            f = f & "_map.jpg"
            System.Diagnostics.Process.Start(f)
        Next
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Dim i As Integer
        Dim f As String
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")
            Exit Sub
        End If

        ' Mirrors Button9: it opens the document of every selected inactive dispatch.
        For i = ListBox1.SelectedItems.Count - 1 To 0 Step -1
            f = ListBox1.SelectedItems(i)
            f = f & "_dispatch.pdf"
            System.Diagnostics.Process.Start(f)
        Next
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' ToolTip1 shows tips only while the box is checked.
        If CheckBox1.Checked Then
            ToolTip1.Active = True
        Else
            ToolTip1.Active = False
        End If
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' Opens the full-size overview image outside the form, but only while the form itself is
        ' showing the overview and not a dispatch map.
        If flagPB = 0 Then
            System.Diagnostics.Process.Start("medfackmz_large.jpg")
        End If
    End Sub

    Private Sub listbox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' A mouse press more than 53 pixels from the list's left edge clears every selection. A
        ' press nearer the edge leaves the list's normal selecting in place.
        If e.X > 53 Then
            ListBox1.SelectedItems.Clear()
        End If
    End Sub

    Private Sub listbox2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDown
        ' Same as for ListBox1, with the same 53-pixel threshold.
        If e.X > 53 Then
            ListBox2.SelectedItems.Clear()
        End If
    End Sub


    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label8_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Form4_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form also closes Form1.
        Form1.Close()
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' Hides this form rather than closing it, so its lists and selections are kept, and
        ' FormClosing does not run.
        Me.Hide()
        Form1.Show()
    End Sub
End Class
