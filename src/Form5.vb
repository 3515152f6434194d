''' <summary>
''' Lets the user switch dispatches between an inactive list (ListBox1) and an active list
''' (ListBox2) by renaming that dispatch's scenery files in the current folder: a file ending in
''' .bgl is active and one ending in .bgl.off is inactive. On load, both lists are built from the
''' file names, keyed by their first five characters. The move buttons rename every file matching a
''' key, move the key to the other list and re-sort both lists. Other buttons show a dispatch map in
''' PictureBox1, open maps or dispatch PDFs in their associated programs, or pick a random inactive
''' dispatch, while flagPB records whether the picture holds the overview map.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' Captured once when the form is created. The load scan searches this folder only, as the
    ''' renames do.
    ''' </summary>
    Dim directory = My.Computer.FileSystem.CurrentDirectory
    Dim flagPB As Integer = 0   'reset to 0 when BWEP pipeline map displayed outside of program.

    Private Sub Form5_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        StartPosition = FormStartPosition.Manual
        ' Places the form at the top-left corner of the working area of the screen that holds it,
        ' so it opens below no taskbar on that side.
        Location = Screen.GetWorkingArea(Me).Location
        Size = New Size(1550, 900)

        ' Looks for running simulator processes by name; if any is found the user is told and the
        ' form is asked to close.
        Dim fsx() As Process = Process.GetProcessesByName("fsx")
        If fsx.Count > 0 Then
            MessageBox.Show("Please Close FSX/Prepar3D before running the VELVETIA Dispatch Selector")
            Close()
        End If

        Dim p3dv2() As Process = Process.GetProcessesByName("prepar3d")
        If p3dv2.Count > 0 Then
            MessageBox.Show("Please Close Prepar3D before running the VELVETIA Dispatch Selector")
            Close()
        End If

        ToolTip1.Active = False

        ' Loads the overview map from the current folder; it stays until a dispatch map replaces
        ' it, and Button10 restores it the same way.
        Dim fs As New System.IO.FileStream("bwep_pipeline_sections_map_progress.jpg", IO.FileMode.Open, System.IO.FileAccess.Read)
        ' Shows a copy, since an image read from a stream needs that stream open for as long as it
        ' is drawn.
        Using map As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
            PictureBox1.Image = New System.Drawing.Bitmap(map)
        End Using
        fs.Close()


        BackColor = Color.AntiqueWhite
        Label1.BackColor = Color.AntiqueWhite
        Label1.ForeColor = Color.RoyalBlue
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

        Dim dir As New IO.DirectoryInfo(directory)
        ' Each key is the first five characters of the file name, so "P1234_scenery.bgl.off" lists
        ' as "P1234"; the rename loops rebuild patterns from this key.
        For Each fil As IO.FileInfo In dir.GetFiles("P*_scenery.bgl.off", IO.SearchOption.TopDirectoryOnly)
            Dim filename As String = fil.Name
            Dim firstfive As String = filename.Substring(0, 5)
            ListBox1.Items.Add(firstfive)
        Next
        Dim dir1 As New IO.DirectoryInfo(directory)
        ' Same scan for active files; "*_scenery.bgl" does not end in ".off", so a dispatch lands
        ' in one list or the other by its scenery file's extension.
        For Each fil1 As IO.FileInfo In dir1.GetFiles("P*_scenery.bgl", IO.SearchOption.TopDirectoryOnly)

            Dim filename As String = fil1.Name
            Dim firstfive As String = filename.Substring(0, 5)
            ListBox2.Items.Add(firstfive)
        Next


    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click



        ' Selects every inactive entry so the move loop below, shared with Button2, handles the
        ' whole list.
        For i As Integer = 0 To ListBox1.Items.Count - 1
            ListBox1.SetSelected(i, True)
        Next


        ' VB treats Nothing as equal to the empty string, so this is true when nothing is
        ' selected, which here means the list is empty.
        If ListBox1.SelectedItem = String.Empty Then
            MessageBox.Show("No Inactive Dispatches!")
        Else

            ' Runs from the last selected item down, because removing an item also drops it from
            ' SelectedItems, and going backwards keeps the lower indexes still to be read in
            ' place.
            For i As Integer = ListBox1.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                ListBox2.Items.Add(ListBox1.SelectedItems.Item(i))
                ' For key "P1234" this builds "P1234*.bgl.off", matching all of that dispatch's
                ' section files at once.
                Dim item As String = String.Concat(ListBox1.SelectedItems(i), "*.bgl.off")
                Dim flag2 As Integer = 0

                While flag2 = 0            ' there are more than one section folder for each dispatch
                    ' Dir is given the pattern on every pass, so it starts a fresh search each
                    ' time; the rename takes the found file out of the pattern, and the loop ends
                    ' once Dir returns an empty string.
                    Dim selected As String = Dir(item, FileAttribute.Normal)
                    If Len(selected) > 0 Then
                        ' "P1234_sec.bgl.off" becomes "P1234_sec.bgl", which the scan on load
                        ' would then place in the active list.
                        Dim newname As String = selected.Remove(selected.Length - 4) ' removes the .off
                        My.Computer.FileSystem.RenameFile(selected, newname)
                    Else
                        flag2 = 1
                    End If
                End While


                ' Removing the entry also removes it from SelectedItems, which is why the loop
                ' counts down.
                ListBox1.Items.Remove(ListBox1.SelectedItems.Item(i))

            Next
            ' Setting Sorted re-sorts both lists after the additions and keeps later additions in
            ' order.
            ListBox1.Sorted = True
            ListBox2.Sorted = True

        End If


    End Sub

    ''' <summary>
    ''' Same activation as Button1, but only for the inactive entries the user selected.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        If ListBox1.SelectedItem = String.Empty Then
            MessageBox.Show("No Items Selected!")
        Else

            For i As Integer = ListBox1.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                ListBox2.Items.Add(ListBox1.SelectedItems.Item(i))
                Dim item As String = String.Concat(ListBox1.SelectedItems(i), "*.bgl.off")
                Dim flag2 As Integer = 0

                While flag2 = 0            ' there are more than one section folder for each dispatch
                    Dim selected As String = Dir(item, FileAttribute.Normal)
                    If Len(selected) > 0 Then
                        Dim newname As String = selected.Remove(selected.Length - 4) ' removes the .off
                        My.Computer.FileSystem.RenameFile(selected, newname)
                    Else
                        flag2 = 1
                    End If
                End While


                ListBox1.Items.Remove(ListBox1.SelectedItems.Item(i))

            Next
            ListBox1.Sorted = True
            ListBox2.Sorted = True
        End If

    End Sub

    ''' <summary>
    ''' Deactivation: moves selected active keys back to ListBox1 and appends ".off" to each
    ''' matching file.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If ListBox2.SelectedItem = String.Empty Then
            MessageBox.Show("No Items Selected!")
        Else

            For i As Integer = ListBox2.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                ListBox1.Items.Add(ListBox2.SelectedItems.Item(i))
                ' For "P1234" the pattern is "P1234*.bgl"; once renamed to ".bgl.off" a file no
                ' longer ends in ".bgl", so the loop ends when none are left.
                Dim item As String = String.Concat(ListBox2.SelectedItems(i), "*.bgl")
                Dim flag2 As Integer = 0

                While flag2 = 0            ' there are more than one section folder for each dispatch
                    Dim selected As String = Dir(item, FileAttribute.Normal)
                    If Len(selected) > 0 Then
                        Dim newname As String = selected & ".off"              ' adds the .off
                        My.Computer.FileSystem.RenameFile(selected, newname)
                    Else
                        flag2 = 1
                    End If
                End While


                ListBox2.Items.Remove(ListBox2.SelectedItems.Item(i))

            Next
            ListBox1.Sorted = True
            ListBox2.Sorted = True
        End If
    End Sub

    ''' <summary>
    ''' Selects every active entry first so the whole active list is deactivated; an empty list
    ''' leaves SelectedItem as Nothing and shows the message.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click

        For i As Integer = 0 To ListBox2.Items.Count - 1
            ListBox2.SetSelected(i, True)
        Next

        If ListBox2.SelectedItem = String.Empty Then
            MessageBox.Show("No Active Dispatches!")
        Else

            For i As Integer = ListBox2.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                ListBox1.Items.Add(ListBox2.SelectedItems.Item(i))
                Dim item As String = String.Concat(ListBox2.SelectedItems(i), "*.bgl")
                Dim flag2 As Integer = 0

                While flag2 = 0            ' there are more than one section folder for each dispatch
                    Dim selected As String = Dir(item, FileAttribute.Normal)
                    If Len(selected) > 0 Then
                        Dim newname As String = selected & ".off"              ' adds the .off
                        My.Computer.FileSystem.RenameFile(selected, newname)
                    Else
                        flag2 = 1
                    End If
                End While


                ListBox2.Items.Remove(ListBox2.SelectedItems.Item(i))

            Next
            ListBox1.Sorted = True
            ListBox2.Sorted = True

        End If

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click

        ' Opens the address with the system's default handler, normally the web browser.
        Process.Start("http://dispatch-info.example/bwep/#dispatch")

    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click

        Dim randomG As New Random

        Dim total, rnd As Integer

        If ListBox1.Items.Count = 0 Then
            MessageBox.Show("No Inactive Dispatches Available!")
        Else

            For i As Integer = 0 To ListBox1.Items.Count - 1
                ListBox1.SetSelected(i, False)
            Next
            total = ListBox1.Items.Count
            ' Next's upper bound is exclusive, so with 4 entries it returns 1 to 4, and
            ' subtracting 1 gives a valid index 0 to 3.
            rnd = randomG.Next(1, total + 1)
            ListBox1.SetSelected(rnd - 1, True)

        End If


    End Sub

    ''' <summary>
    ''' Shows the map of exactly one selected active dispatch in the picture box; zero or several
    ''' selections only produce a message.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click


        Dim item_number As Integer


        item_number = ListBox2.SelectedItems.Count

        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")


        ElseIf item_number > 1 Then
            MessageBox.Show("More than 1 active dispatch has been selected")

        ElseIf item_number = 1 Then


            Dim a As String = ListBox2.SelectedItem.ToString()
            ' For "P1234" the image file is "P1234_map.jpg" in the current folder.
            a = a & "_map.jpg"
            PictureBox1.Load(a)
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage     'this allows the picture to be resized to the picturebox
            PictureBox1.Image = System.Drawing.Image.FromFile(a)

            Dim path As String = String.Concat(ListBox2.SelectedItem, "_*_reception.bgl")
            Dim file As String = Dir(path, FileAttribute.Normal)
            ' Mid is 1-based, so "P1234_ABCD_reception.bgl" yields "ABCD", characters 7 to 10;
            ' when Dir finds nothing it returns an empty string and Mid gives "".
            Dim facility As String = Mid(file, 7, 4)

            Label7.Visible = False
            ' Marks the picture as holding a dispatch map, so PictureBox1_Click no longer opens
            ' the overview image.
            flagPB = 1


        End If

    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        Dim item_number As Integer
        item_number = ListBox2.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")
        Else

            ' Opens each selected dispatch's map file in the program associated with .jpg, one
            ' process per selection.
            For i As Integer = ListBox2.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                Dim b As String = ListBox2.SelectedItems(i)
                b = b & "_map.jpg"
                Process.Start(b)
            Next


        End If
    End Sub

    Private Sub Button9_Click(sender As System.Object, e As System.EventArgs) Handles Button9.Click
        Dim item_number As Integer
        item_number = ListBox2.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An active dispatch has not been selected")
        Else

            ' Opens each selected dispatch's PDF with its associated program.
            For i As Integer = ListBox2.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                Dim b As String = ListBox2.SelectedItems(i)
                b = b & "_dispatch.pdf"
                Process.Start(b)
            Next


        End If
    End Sub

    ''' <summary>
    ''' Restores the overview map and the overview state, undoing what Button7 and Button11 set.
    ''' </summary>
    Private Sub Button10_Click(sender As System.Object, e As System.EventArgs) Handles Button10.Click

        PictureBox1.Image = Nothing
        PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage
        Dim fs As New System.IO.FileStream("bwep_pipeline_sections_map_progress.jpg", IO.FileMode.Open, System.IO.FileAccess.Read)
        Using map As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
            PictureBox1.Image = New System.Drawing.Bitmap(map)
        End Using
        fs.Close()

        Label6.Text = ""
        Label7.Visible = True
        flagPB = 0

    End Sub

    ''' <summary>
    ''' Same as Button7 for the inactive list; the reception file pattern below ends in ".bgl.off"
    ''' because an inactive dispatch's files carry that extension.
    ''' </summary>
    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) Handles Button11.Click
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count

        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")


        ElseIf item_number > 1 Then
            MessageBox.Show("More than 1 inactive dispatch has been selected")

        ElseIf item_number = 1 Then

            Dim a As String = ListBox1.SelectedItem.ToString()
            a = a & "_map.jpg"
            PictureBox1.Load(a)
            PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage     'this allows the picture to be resized to the picturebox
            PictureBox1.Image = System.Drawing.Image.FromFile(a)
            Dim path As String = String.Concat(ListBox1.SelectedItem, "_*_reception.bgl.off")
            Dim file As String = Dir(path, FileAttribute.Normal)
            Dim facility As String = Mid(file, 7, 4)
            Label7.Visible = False
            flagPB = 1

        End If
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) Handles Button12.Click
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")
        Else

            For i As Integer = ListBox1.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                ' Inactive dispatches keep their map and PDF names, so the same "_map.jpg" and
                ' "_dispatch.pdf" suffixes apply.
                Dim b As String = ListBox1.SelectedItems(i)
                b = b & "_map.jpg"
                Process.Start(b)
            Next


        End If
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) Handles Button13.Click
        Dim item_number As Integer
        item_number = ListBox1.SelectedItems.Count
        If item_number = 0 Then
            MessageBox.Show("An inactive dispatch has not been selected")
        Else

            For i As Integer = ListBox1.SelectedItems.Count - 1 To 0 Step -1   'Do in reverse order

                Dim b As String = ListBox1.SelectedItems(i)
                b = b & "_dispatch.pdf"
                Process.Start(b)
            Next


        End If
    End Sub

    ''' <summary>
    ''' Tooltips stay off from load until this box is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged


        If CheckBox1.Checked Then
            ToolTip1.Active = True

        Else
            ToolTip1.Active = False


        End If
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

        ' Clicking the picture opens the overview map in its associated viewer only while the
        ' overview is shown.
        If flagPB = 0 Then
            Process.Start("bwep_pipeline_sections_map_progress.jpg")
        End If
    End Sub

    Private Sub listbox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown

        ' A click more than 53 pixels from the left edge clears the whole selection, giving a way
        ' to deselect without a modifier key.
        If e.X > 53 Then 'Check to see if the user clicked a bit to the right of a listbox item

            ListBox1.SelectedItems.Clear()

        End If
    End Sub

    Private Sub listbox2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox2.MouseDown

        If e.X > 53 Then 'Check to see if the user clicked a bit to the right of a listbox item

            ListBox2.SelectedItems.Clear()

        End If
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label8_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Closing this form also closes the default Form1 instance.
    ''' </summary>
    Private Sub Form5_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Form1.Close()
    End Sub

    Private Sub Button14_Click(sender As System.Object, e As System.EventArgs) Handles Button14.Click
        ' Hides instead of closing, so FormClosing does not fire and Form1 stays open when shown
        ' again.
        Me.Hide()
        Form1.Show()



    End Sub
End Class
