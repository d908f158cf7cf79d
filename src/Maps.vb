' Lists Halo CE map files from the game's maps folder and from a Sleep subfolder beneath it, and
' moves checked files between the two so that a map is either active or set aside. Both folders
' come from the install path, which is read from the registry when the form is built. ListMaps
' fills the two lists from disk, and the activate, deactivate and delete handlers call it again
' afterwards so the rows match the folders. Batch actions walk the checked rows of one list, log
' each file to txt_Logs, and carry on past a file that fails. A context-menu action works on
' whichever list had the focus.
Imports System.IO
Public Class Maps
    ''' <summary>
    ''' Holds Nothing when the key or the value is absent. The two paths below are built from it in
    ''' declaration order, so it must stay first.
    ''' </summary>
    Public HaloCE_Dir As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Microsoft Games\Halo CE\", "EXE Path", Nothing)
    ''' <summary>
    ''' If the registry value is "H", this gives "H\maps\" and the next field gives "H\maps\Sleep\".
    ''' Both end in a backslash because the handlers append bare file names to them.
    ''' </summary>
    Public Active_Maps = HaloCE_Dir & "\maps\"
    Public Inactive_Maps = Active_Maps & "Sleep\"
    Private Sub Maps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The log gets its header and both paths before the first listing, so any listing error
        ' appears under them.
        txt_Logs.AppendText("Maps Version 1.0.0 Started: " & DateTime.Now & vbNewLine & vbNewLine)
        txt_Logs.AppendText("Active Maps Location: " & Active_Maps & vbNewLine)
        txt_Logs.AppendText("Inctive Maps Location: " & Inactive_Maps & vbNewLine & vbNewLine)

        ListMaps(Active_Maps, Inactive_Maps)
    End Sub

    Private Sub ListMaps(ByVal ListActive As String, ByVal ListInactive As String)
        ' Without the "EXE Path" value both folders would sit at the drive's root, so nothing is
        ' listed there and no Sleep folder is made.
        If HaloCE_Dir = "" Then
            MsgBox("Cannot Find Halo CE!", MsgBoxStyle.Critical, "Maps Error")
            txt_Logs.AppendText("Cannot Find Halo CE!" & vbNewLine)
            Exit Sub
        End If
        ' Only the active list is cleared here. The inactive list is cleared further down, and
        ' only when the Sleep folder already exists.
        lsv_Active.Items.Clear()

        Try
            Dim li As ListViewItem
            ' Each row holds the file name as its text, then the size in bytes, the last write
            ' time and the full path. The move, copy and delete handlers rebuild paths from the
            ' name and the folder fields, not from the stored path.
            For Each foundFile As String In Directory.GetFiles(ListActive)
                li = New ListViewItem(My.Computer.FileSystem.GetFileInfo(foundFile).Name)
                li.SubItems.Add(My.Computer.FileSystem.GetFileInfo(foundFile).Length)
                li.SubItems.Add(My.Computer.FileSystem.GetFileInfo(foundFile).LastWriteTime)
                li.SubItems.Add(foundFile)
                lsv_Active.Items.Add(li)
            Next
        Catch ex As Exception
            ' An error ends the listing early. Rows already added stay, and the total below counts
            ' them.
            MsgBox("Cannot List Files!" & vbCr & ex.Message)
            txt_Logs.AppendText("Cannot List Files!" & vbCr & ex.Message & vbNewLine)
        End Try

        ' The label shows the row count less 4, so a maps folder holding 10 files reads 6.
        lbl_Active.Text = "Total Playable Maps: " & lsv_Active.Items.Count - 4

        txt_Logs.AppendText("Total Playable Maps: " & lsv_Active.Items.Count - 4 & vbNewLine)

        ' On the first run the Sleep folder is created here. A new folder has nothing to list, so
        ' the inactive list and its label are left as they were.
        If Not System.IO.Directory.Exists(ListInactive) Then
            System.IO.Directory.CreateDirectory(ListInactive)
        Else
            lsv_Inactive.Items.Clear()
            Try
                Dim lc As ListViewItem
                For Each foundFile As String In Directory.GetFiles(ListInactive)
                    lc = New ListViewItem(My.Computer.FileSystem.GetFileInfo(foundFile).Name)
                    lc.SubItems.Add(My.Computer.FileSystem.GetFileInfo(foundFile).Length)
                    lc.SubItems.Add(My.Computer.FileSystem.GetFileInfo(foundFile).LastWriteTime)
                    lc.SubItems.Add(foundFile)
                    lsv_Inactive.Items.Add(lc)
                Next
            Catch ex As Exception
                MsgBox("Cannot List Files!" & vbCr & ex.Message)
                txt_Logs.AppendText("Cannot List Files!" & vbCr & ex.Message & vbNewLine)
                txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)
            End Try

            lbl_Inactive.Text = "Total Inactive Maps: " & lsv_Inactive.Items.Count

            txt_Logs.AppendText("Total Inactive Maps: " & lsv_Inactive.Items.Count & vbNewLine)
            txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)
        End If

    End Sub

#Region "ct_Maps"
    ''' <summary>
    ''' Works on the active list only when it has the focus. Otherwise, including when neither list
    ''' is focused, it checks every row of the inactive list.
    ''' </summary>
    Private Sub ct_SelectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_SelectAll.Click
        Dim i As Integer
        If lsv_Active.Focused Then
            For i = 0 To lsv_Active.Items.Count - 1
                lsv_Active.Items.Item(i).Checked = True
            Next
        Else
            For i = 0 To lsv_Inactive.Items.Count - 1
                lsv_Inactive.Items.Item(i).Checked = True
            Next
        End If
    End Sub

    Private Sub ct_DeselectAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_DeselectAll.Click
        Dim i As Integer
        If lsv_Active.Focused Then
            For i = 0 To lsv_Active.Items.Count - 1
                lsv_Active.Items.Item(i).Checked = False
            Next
        Else
            For i = 0 To lsv_Inactive.Items.Count - 1
                lsv_Inactive.Items.Item(i).Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' KeyData carries the modifier keys too, so only the exact shortcut matches. Ctrl+Shift+A, for
    ''' example, does not.
    ''' </summary>
    Private Sub lsv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lsv_Active.KeyDown, lsv_Inactive.KeyDown
        ' Mono runs no shortcut keys of a context menu's items, so a list passes Ctrl+A on itself.
        If e.KeyData = ct_SelectAll.ShortcutKeys Then ct_SelectAll.PerformClick()
    End Sub

    Private Sub But_Activate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Activate.Click
        txt_Logs.AppendText("Begin: Maps Moved" & vbNewLine)
        Dim i As Integer
        ' The indices stay valid through the loop because the lists are not rebuilt until ListMaps
        ' runs after it.
        For i = 0 To lsv_Inactive.Items.Count - 1
            If lsv_Inactive.Items.Item(i).Checked Then
                Try
                    ' Moves "Sleep\name" to "maps\name". A missing source or a file of the same
                    ' name already in maps throws, which is shown and logged, and the loop goes on
                    ' to the next checked row.
                    Directory.Move(Inactive_Maps & lsv_Inactive.Items.Item(i).Text, Active_Maps & lsv_Inactive.Items.Item(i).Text)
                    txt_Logs.AppendText((lsv_Inactive.Items.Item(i).Text) & " Moved And Is Now Active!" & vbNewLine)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Maps Error")
                    txt_Logs.AppendText("Error In Moving Map (" & lsv_Inactive.Items.Item(i).Text & ")" & vbCr & ex.Message)
                    txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)
                End Try
            End If
        Next
        txt_Logs.AppendText("Completed: Maps Moved And Are Now Active" & vbNewLine)
        txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)

        ListMaps(Active_Maps, Inactive_Maps)
    End Sub

    Private Sub But_Deactivate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles But_Deactivate.Click
        txt_Logs.AppendText("Begin: Maps Moved" & vbNewLine)
        Dim i As Integer
        For i = 0 To lsv_Active.Items.Count - 1
            If lsv_Active.Items.Item(i).Checked Then
                ' These four names are refused and only logged, with no message box, so a batch
                ' that includes them still moves the other checked files.
                If lsv_Active.Items.Item(i).Text = "ui.map" Or lsv_Active.Items.Item(i).Text = "loc.map" Or lsv_Active.Items.Item(i).Text = "sounds.map" Or lsv_Active.Items.Item(i).Text = "bitmaps.map" Then
                    txt_Logs.AppendText("Cannot Move ( " & (lsv_Active.Items.Item(i).Text) & " ). This File Is Required To Run Halo CE!" & vbNewLine)
                Else
                    Try
                        ' Moves "maps\name" into "Sleep\name". A failure is shown and logged, and
                        ' the loop continues with the next checked row.
                        Directory.Move(Active_Maps & lsv_Active.Items.Item(i).Text, Inactive_Maps & lsv_Active.Items.Item(i).Text)
                        txt_Logs.AppendText((lsv_Active.Items.Item(i).Text) & " Moved And Is Now Inactive!" & vbNewLine)
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Maps Error")
                        txt_Logs.AppendText("Error In Moving Map (" & lsv_Active.Items.Item(i).Text & ")" & vbCr & ex.Message)
                    End Try
                End If
            End If
        Next
        txt_Logs.AppendText("Completed: Maps Moved And Are Now Inactive" & vbNewLine)
        txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)

        ListMaps(Active_Maps, Inactive_Maps)
    End Sub

#End Region

#Region "ct_Log"
    Private Sub ct_Copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_Copy.Click
        ' Copies only the current selection, so the select-all item is needed first to copy the
        ' whole log.
        txt_Logs.Copy()
    End Sub

    Private Sub ct_SelectAllText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_SelectAllText.Click
        ' Mono's SelectAll selects nothing while the caret is on the log's last, empty line, where
        ' every AppendText leaves it, so the whole text is selected by its range.
        txt_Logs.Select(0, txt_Logs.TextLength)
    End Sub

    Private Sub ct_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_Save.Click
        Dim SaveFile As New SaveFileDialog
        With SaveFile
            .Title = "Save Log Out Put"
            .Filter = "Text Files (*.txt)|*.txt"
            ' Only Cancel exits. Any other result goes on to save under the chosen name.
            Dim dr = .ShowDialog
            If dr = Windows.Forms.DialogResult.Cancel Then
                txt_Logs.AppendText("Save Log Canceled!" & vbNewLine)
                Exit Sub
            End If
            ' The line is appended before saving, so the saved file ends with it. The text is
            ' written as plain Unicode, without rich-text formatting.
            txt_Logs.AppendText("Halo CE Maps Log Saved!" & vbNewLine)
            txt_Logs.SaveFile(.FileName, RichTextBoxStreamType.UnicodePlainText)
        End With
    End Sub

#End Region

#Region "ct_Actions"
    Private Sub ct_CopyMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_CopyMaps.Click
        txt_Logs.AppendText("Copy Maps Started!" & vbNewLine)
        ' The folder dialog takes the focus, so the focused list is read before it opens.
        Dim ActiveFocused As Boolean = lsv_Active.Focused
        Dim OutputFolder
        With New FolderBrowserDialog
            .Description = "Copy The Checked Map(s) To..."
            Dim dr = .ShowDialog
            If dr = Windows.Forms.DialogResult.Cancel Then
                txt_Logs.AppendText("Copy Maps Canceled!" & vbNewLine & vbNewLine)
                Exit Sub
            End If
            OutputFolder = .SelectedPath & "\"
        End With
        Dim i As Integer
        If ActiveFocused Then
            For i = 0 To lsv_Active.Items.Count - 1
                ' Maximum is the last index and Value is set to each index in turn. With 5 rows,
                ' Maximum is 4 and Value runs from 0 to 4, so the bar is full after the last row
                ' whether or not that row was checked.
                prg_Active.Maximum = lsv_Active.Items.Count - 1
                If lsv_Active.Items(i).Checked Then
                    Try
                        ' With overwrite off, a file that already exists in the chosen folder
                        ' throws and is logged, and the loop moves on. Copying leaves both map
                        ' folders unchanged, so no relisting follows.
                        System.IO.File.Copy(Active_Maps & lsv_Active.Items.Item(i).Text, OutputFolder & lsv_Active.Items.Item(i).Text, False)
                        txt_Logs.AppendText((lsv_Active.Items.Item(i).Text) & " Copied to: " & OutputFolder & lsv_Active.Items.Item(i).Text & vbNewLine & vbNewLine)
                    Catch ex As Exception
                        txt_Logs.AppendText("Falied To Copy ( " & lsv_Active.Items.Item(i).Text & " )." & vbCr & ex.Message & vbNewLine & vbNewLine)
                    End Try
                End If
                prg_Active.Value = i
            Next
        Else
            For i = 0 To lsv_Inactive.Items.Count - 1
                ' Same progress scheme as the active branch, using the inactive list's count.
                prg_Inactive.Maximum = lsv_Inactive.Items.Count - 1
                If lsv_Inactive.Items(i).Checked Then
                    Try
                        System.IO.File.Copy(Inactive_Maps & lsv_Inactive.Items.Item(i).Text, OutputFolder & lsv_Inactive.Items.Item(i).Text, False)
                        txt_Logs.AppendText((lsv_Inactive.Items.Item(i).Text) & " Copied to: " & OutputFolder & lsv_Inactive.Items.Item(i).Text & vbNewLine & vbNewLine)
                    Catch ex As Exception
                        txt_Logs.AppendText("Falied To Copy ( " & lsv_Inactive.Items.Item(i).Text & " )." & vbCr & ex.Message & vbNewLine & vbNewLine)
                    End Try
                End If
                prg_Inactive.Value = i
            Next
        End If
        txt_Logs.AppendText("Copy Maps Complete!" & vbNewLine)
        txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)
        MsgBox("Copy Complete!", MsgBoxStyle.Information, "Copy Complete!")

    End Sub

    Private Sub ct_DeleteMaps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_DeleteMaps.Click
        ' The default button is No, so pressing Enter does not delete anything. Only an explicit
        ' No exits here. The box takes the focus, so the focused list is read before it opens.
        Dim ActiveFocused As Boolean = lsv_Active.Focused
        ' Any answer other than No goes on to delete.
        Dim DeleteConfirm As MsgBoxResult = MsgBox("Are You Sure You Want To Delete The Check File(s)?!", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Comfirm Delete")
        If DeleteConfirm = MsgBoxResult.No Then
            Exit Sub
        End If
        txt_Logs.AppendText("Deletion Of Maps Started!" & vbNewLine)
        Dim i As Integer
        If ActiveFocused Then
            For i = 0 To lsv_Active.Items.Count - 1
                prg_Active.Maximum = lsv_Active.Items.Count - 1
                If lsv_Active.Items(i).Checked Then
                    ' Only the active branch refuses the four names. The inactive branch below
                    ' deletes any checked file.
                    If lsv_Active.Items.Item(i).Checked = False Or lsv_Active.Items.Item(i).Text = "ui.map" Or lsv_Active.Items.Item(i).Text = "loc.map" Or lsv_Active.Items.Item(i).Text = "sounds.map" Or lsv_Active.Items.Item(i).Text = "bitmaps.map" Then
                        txt_Logs.AppendText("Cannot Delete ( " & (lsv_Active.Items.Item(i).Text) & " ). This File Is Required To Run Halo CE!" & vbNewLine)
                    Else
                        Try
                            File.Delete(Active_Maps & lsv_Active.Items.Item(i).Text)
                            txt_Logs.AppendText((lsv_Active.Items.Item(i).Text) & " Deleted!" & vbNewLine & vbNewLine)
                        Catch ex As Exception
                            txt_Logs.AppendText("Falied To Delete ( " & lsv_Active.Items.Item(i).Text & " )." & vbCr & ex.Message & vbNewLine & vbNewLine)
                        End Try
                    End If
                End If
                prg_Active.Value = i
            Next
        Else
            For i = 0 To lsv_Inactive.Items.Count - 1
                prg_Inactive.Maximum = lsv_Inactive.Items.Count - 1
                If lsv_Inactive.Items(i).Checked Then
                    Try
                        ' A delete that fails is logged without a message box, and the loop
                        ' continues.
                        File.Delete(Inactive_Maps & lsv_Inactive.Items.Item(i).Text)
                        txt_Logs.AppendText((lsv_Inactive.Items.Item(i).Text) & " Deleted!" & vbNewLine & vbNewLine)
                    Catch ex As Exception
                        txt_Logs.AppendText("Falied To Delete ( " & lsv_Inactive.Items.Item(i).Text & " )." & vbCr & ex.Message & vbNewLine & vbNewLine)
                    End Try
                End If
                prg_Inactive.Value = i
            Next
        End If
        txt_Logs.AppendText("Deleteion Of Maps Complete!" & vbNewLine)
        txt_Logs.AppendText("==========================" & vbNewLine & vbNewLine)
        MsgBox("Deleteion Of Maps Complete!", MsgBoxStyle.Information, "Deleteion Of Maps Complete!")
        ' Relists both folders so deleted files drop out of the rows and the totals.
        ListMaps(Active_Maps, Inactive_Maps)

    End Sub
#End Region

    Private Sub ct_Help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_Help.Click
        ' Both help items open the same About form modally, blocking this form until it closes.
        About.ShowDialog()
    End Sub

    Private Sub ct_Help1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ct_Help1.Click
        About.ShowDialog()
    End Sub
End Class
