Option Explicit On

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real frmMain: shows it, sets its controls, clicks its buttons and menu items, and
''' reads the controls and the files written.
''' </summary>
Public Class frmMainTests
    Implements IDisposable

    ''' <summary>
    ''' f is not ReadOnly because BindRun_StopsWithMessageOnMissingSetting replaces it with a fresh
    ''' form for each case; Dispose then frees whichever form is current.
    ''' </summary>
    Private f As New frmMain
    ''' <summary>
    ''' Each test gets its own folder, named by a new GUID under the temp path, so output files from
    ''' different tests never collide.
    ''' </summary>
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())

    ''' <summary>
    ''' The folder is created first so that helpers can write into it. Show then creates the form's
    ''' handles before any test drives its controls.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(dir)
        f.Show()
    End Sub

    ''' <summary>
    ''' Delete with True removes the folder recursively, including every output file the test wrote.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>
    ''' Runs click and accepts (OK / Open) the modal form that it opens; returns that form's caption,
    ''' or Nothing when none opened.
    ''' </summary>
    Private Function Answered(ByVal click As Action) As String
        ' caption stays Nothing when no tick ever finds a dialog to accept.
        Dim caption As String = Nothing
        ' A WinForms Timer ticks through the UI message loop, which keeps running while a modal
        ' window is open inside click. That lets the handler find and accept the window. If click
        ' opens nothing, click returns before any tick and the timer is disposed without firing.
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each other As Form In Application.OpenForms
                    ' frmMain is skipped, and any other open form with an AcceptButton is taken as
                    ' the dialog. The timer stops before clicking so a later tick cannot click
                    ' again while the dialog closes.
                    If TypeOf other IsNot frmMain AndAlso other.AcceptButton IsNot Nothing Then
                        timer.Stop()
                        caption = other.Text
                        ' Clicking the accept button ends the modal loop, which lets click()
                        ' return to this method.
                        other.AcceptButton.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
        click()
        ' Disposing also stops a timer that never found a dialog.
        timer.Dispose()
        Return caption
    End Function

    ''' <summary>Raises one of the list's protected On… methods, so the form's Handles clauses run.</summary>
    Private Sub Raise(ByVal method As String, ByVal e As EventArgs)
        ' The On… methods are protected members of Control, so only reflection with NonPublic can
        ' reach them. Invoking one on lstbTargetFile raises that list's event; for example,
        ' "OnDragDrop" raises DragDrop with e.
        GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f.lstbTargetFile, New Object() {e})
    End Sub

    Private Function Dragged(ByVal data As DataObject) As DragEventArgs
        ' Key state is 0, the point is (0,0), all effects are allowed and Effect starts as None.
        ' Any value a DragEnter handler assigns to Effect can therefore be read back afterwards.
        Return New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
    End Function

    Private Sub Drop(ByVal ParamArray paths() As String)
        ' The paths need not exist on disk; the form's drop handler receives them as the FileDrop
        ' string array.
        Raise("OnDragDrop", Dragged(New DataObject(DataFormats.FileDrop, paths)))
    End Sub

    Private Function TextFile(ByVal name As String, ByVal text As String) As String
        Dim p As String = Path.Combine(dir, name)
        ' UTF8Encoding(False) writes no BOM, so the file's bytes are exactly the text's UTF-8
        ' bytes.
        File.WriteAllText(p, text, New UTF8Encoding(False))
        Return p
    End Function

    ''' <summary>The visible list's names, then the hidden list's paths cut to names.</summary>
    Private Function Lists() As String
        ' Each list becomes a comma-joined row of file names, and the two rows are joined with " |
        ' ". For example, a and c in both lists give "a.txt,c.txt | a.txt,c.txt", and two empty
        ' lists give " | ".
        Return String.Join(" | ", {f.lstbTargetFile, f.lstbTargetPath}.Select(
            Function(list) String.Join(",", list.Items.Cast(Of Object).Select(Function(o) Path.GetFileName(o.ToString)))))
    End Function

    ''' <summary>Sets the output folder and name, clicks 結合, and returns the bytes written.</summary>
    Private Function Run(ByVal name As String) As Byte()
        f.txtWriteSaveDir.Text = dir
        f.txtWriteSaveFileName.Text = name
        f.btnBindRun.PerformClick()
        ' ReadAllBytes throws if the form wrote no file under this name.
        Return File.ReadAllBytes(Path.Combine(dir, name))
    End Function

    <Fact>
    Public Sub Start_ShowsCaptionIconAndMenuImages()
        Assert.Equal(frmMain.strMsgTitle, f.Text)
        Using plain As New Form
            ' A new Form carries the default icon, so NotSame shows that frmMain assigns an icon
            ' of its own.
            Assert.NotSame(plain.Icon, f.Icon)
        End Using
        Assert.NotNull(f.mainMenuFileQuit.Image)
        Assert.NotNull(f.mainMenuHelpVersion.Image)
    End Sub

    <Fact>
    Public Sub MenuQuit_ClosesAndDisposesTheForm()
        f.mainMenuFileQuit.PerformClick()
        ' DoEvents processes the queued close messages before disposal is checked.
        Application.DoEvents()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub MenuVersion_ShowsMessageBox()
        Assert.Equal(frmMain.strMsgTitle, Answered(AddressOf f.mainMenuHelpVersion.PerformClick))
    End Sub

    <Fact>
    Public Sub TargetDirButton_ChecksFolderModeAndTakesDialogPath()
        f.rbTargetFile.Checked = True
        f.fbDialogReadDir.SelectedPath = dir
        ' The dialog is accepted unchanged, so the SelectedPath preset here is the value the form
        ' reads back.
        Answered(AddressOf f.btnTargetDir.PerformClick)
        Assert.True(f.rbTargetDir.Checked)
        Assert.Equal(dir, f.txtTargetDir.Text)
    End Sub

    <Fact>
    Public Sub AddButton_AddsTextFileToBothListsOnly()
        Dim txt As String = TextFile("a.txt", "one")
        f.ofDialogReadFile.FileName = txt
        Answered(AddressOf f.btnAddTargetFile.PerformClick)
        Assert.True(f.rbTargetFile.Checked)
        Assert.Equal(New Object() {"a.txt"}, f.lstbTargetFile.Items.Cast(Of Object).ToArray())
        Assert.Equal(New Object() {txt}, f.lstbTargetPath.Items.Cast(Of Object).ToArray())

        ' After the second add, both counts still read one: the .dat file is not added to either
        ' list.
        f.ofDialogReadFile.FileName = TextFile("b.dat", "two")
        Answered(AddressOf f.btnAddTargetFile.PerformClick)
        Assert.Equal(1, f.lstbTargetFile.Items.Count)
        Assert.Equal(1, f.lstbTargetPath.Items.Count)
    End Sub

    <Fact>
    Public Sub DropOnList_TakesFileDropsInOrder()
        Dim files As DragEventArgs = Dragged(New DataObject(DataFormats.FileDrop, New String() {"x.txt"}))
        Dim text As DragEventArgs = Dragged(New DataObject(DataFormats.Text, "x"))
        ' Only FileDrop data is answered with Copy; plain text data is left at None.
        Raise("OnDragEnter", files)
        Raise("OnDragEnter", text)
        Assert.Equal(DragDropEffects.Copy, files.Effect)
        Assert.Equal(DragDropEffects.None, text.Effect)

        Dim c As String = Path.Combine(dir, "c.txt"), a As String = Path.Combine(dir, "a.log")
        ' The drop keeps the given order and takes only c.txt and a.log, leaving b.dat out of both
        ' lists.
        Drop(c, Path.Combine(dir, "b.dat"), a)
        Assert.Equal(New Object() {"c.txt", "a.log"}, f.lstbTargetFile.Items.Cast(Of Object).ToArray())
        Assert.Equal(New Object() {c, a}, f.lstbTargetPath.Items.Cast(Of Object).ToArray())
    End Sub

    <Fact>
    Public Sub RemoveButton_RemovesSelectedEntryFromBothLists()
        ' Slash-style paths are enough here, because only their file names are read.
        Drop("/d/a.txt", "/d/b.txt", "/d/c.txt")
        f.lstbTargetFile.SelectedIndex = 1
        f.btnRemoveTargetFile.PerformClick()
        Assert.Equal("a.txt,c.txt | a.txt,c.txt", Lists())

        ' With nothing selected, the remove button leaves both lists unchanged.
        f.lstbTargetFile.ClearSelected()
        f.btnRemoveTargetFile.PerformClick()
        Assert.Equal("a.txt,c.txt | a.txt,c.txt", Lists())
    End Sub

    <Fact>
    Public Sub ClearButton_EmptiesBothListsInFileMode()
        Drop("/d/a.txt", "/d/b.txt")
        f.rbTargetDir.Checked = True
        f.btnAllClearTargetFile.PerformClick()
        Assert.True(f.rbTargetFile.Checked)
        Assert.Equal(" | ", Lists())
    End Sub

    <Fact>
    Public Sub UpDownButtons_MoveSelectedEntryInBothLists()
        Drop("/d/a.txt", "/d/b.txt", "/d/c.txt")
        f.lstbTargetFile.SelectedIndex = 2
        ' Moving up swaps the selected entry with the one above it in both lists, and the
        ' selection follows the moved entry.
        f.btnUpTargetFile.PerformClick()
        Assert.Equal("a.txt,c.txt,b.txt | a.txt,c.txt,b.txt", Lists())
        Assert.Equal(1, f.lstbTargetFile.SelectedIndex)

        ' The third click comes at index 0 and changes nothing; the entry stays on top and stays
        ' selected.
        f.btnUpTargetFile.PerformClick()
        f.btnUpTargetFile.PerformClick()
        Assert.Equal("c.txt,a.txt,b.txt | c.txt,a.txt,b.txt", Lists())
        Assert.Equal(0, f.lstbTargetFile.SelectedIndex)

        f.btnDownTargetFile.PerformClick()
        Assert.Equal("a.txt,c.txt,b.txt | a.txt,c.txt,b.txt", Lists())
        Assert.Equal(1, f.lstbTargetFile.SelectedIndex)

        ' Moving down from the last index leaves the order and the selection unchanged.
        f.lstbTargetFile.SelectedIndex = 2
        f.btnDownTargetFile.PerformClick()
        Assert.Equal("a.txt,c.txt,b.txt | a.txt,c.txt,b.txt", Lists())
        Assert.Equal(2, f.lstbTargetFile.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ListClick_ChecksFileMode()
        f.rbTargetDir.Checked = True
        Raise("OnClick", EventArgs.Empty)
        Assert.True(f.rbTargetFile.Checked)
    End Sub

    <Fact>
    Public Sub SaveDirButton_TakesDialogPath()
        f.fbDialogWriteDir.SelectedPath = dir
        Answered(AddressOf f.btnWriteSaveDir.PerformClick)
        Assert.Equal(dir, f.txtWriteSaveDir.Text)
    End Sub

    <Fact>
    Public Sub BindFolder_JoinsItsTextFiles()
        Dim source As String = Path.Combine(dir, "in")
        Directory.CreateDirectory(source)
        File.WriteAllText(Path.Combine(source, "a.txt"), "one")
        File.WriteAllText(Path.Combine(source, "b.txt"), "two")
        File.WriteAllText(Path.Combine(source, "c.dat"), "three")
        f.txtTargetDir.Text = source
        ' Only the two .txt files are joined, giving six characters; c.dat is left out. Their
        ' relative order is not checked here.
        Dim text As String = Encoding.ASCII.GetString(Run("out.txt"))
        Assert.Equal(6, text.Length)
        Assert.Contains("one", text)
        Assert.Contains("two", text)
        Assert.Equal("3/3", f.labProgress.Text)
    End Sub

    <Fact>
    Public Sub BindList_JoinsInListOrderWithOptionalSeparator()
        ' The files are dropped b first, then a, so "twoone" shows that output follows list order,
        ' with nothing placed between files.
        Drop(TextFile("b.txt", "two"), TextFile("a.txt", "one"))
        Assert.Equal("twoone", Encoding.ASCII.GetString(Run("out1.txt")))
        ' With the checkbox set, a CRLF follows every file, including the last one.
        f.chkWriteAddCRLF.Checked = True
        Assert.Equal("two" & vbCrLf & "one" & vbCrLf, Encoding.ASCII.GetString(Run("out2.txt")))
        ' Clearing the read-encoding box leaves this ASCII output the same.
        f.cmbReadCodeAssign.Text = ""
        Assert.Equal("two" & vbCrLf & "one" & vbCrLf, Encoding.ASCII.GetString(Run("out3.txt")))
    End Sub

    <Fact>
    Public Sub BindRun_StopsWithMessageOnMissingSetting()
        Dim source As String = Path.Combine(dir, "in")
        Directory.CreateDirectory(source)
        File.WriteAllText(Path.Combine(source, "a.txt"), "one")
        File.WriteAllText(Path.Combine(source, "b.txt"), "two")
        ' Each action breaks one setting of an otherwise complete run. Every case must end in a
        ' message box and leave no out.txt behind.
        Dim breaks() As Action = {
            Sub() f.txtTargetDir.Text = "",
            Sub() f.txtTargetDir.Text = Path.Combine(dir, "none"),
            Sub()
                ' Switches to file mode with a single dropped file in place of the folder.
                f.rbTargetFile.Checked = True
                Drop(Path.Combine(source, "a.txt"))
            End Sub,
            Sub() f.cmbWriteCode.Text = "",
            Sub() f.cmbWriteConvertCRLF.Text = "",
            Sub() f.txtWriteSaveDir.Text = "",
            Sub() f.txtWriteSaveDir.Text = Path.Combine(dir, "none"),
            Sub() f.txtWriteSaveFileName.Text = "",
            Sub() File.Delete(Path.Combine(source, "b.txt"))}
        ' A new form for each case keeps one break from leaking into the next; the test's Dispose
        ' frees the last form.
        For Each break As Action In breaks
            f.Dispose()
            f = New frmMain
            f.Show()
            f.txtTargetDir.Text = source
            f.txtWriteSaveDir.Text = dir
            f.txtWriteSaveFileName.Text = "out.txt"
            break()
            ' The caption of the box that appears must be strMsgTitle, and Answered accepts it so
            ' the loop can go on.
            Assert.Equal(frmMain.strMsgTitle, Answered(AddressOf f.btnBindRun.PerformClick))
            Assert.False(File.Exists(Path.Combine(dir, "out.txt")))
        Next
    End Sub

    <Fact>
    Public Sub BindRun_ConvertsEncodingAndLineEndings()
        ' The first input holds a CRLF, a lone CR and a lone LF, and the second file is empty.
        ' Both files are read as UTF-8.
        Drop(TextFile("a.txt", "あa" & vbCrLf & "b" & vbCr & "c" & vbLf), TextFile("e.txt", ""))
        f.cmbReadCodeAssign.Text = "UTF-8"
        ' Each row gives an output encoding, a line-ending choice, and the expected bytes in hex;
        ' "変更しない" leaves the line endings as read.
        Dim cases(,) As String = {
            {"Shift-JIS", "変更しない", "82A0610D0A620D630A"},
            {"EUC", "変更しない", "A4A2610D0A620D630A"},
            {"UTF-8", "変更しない", "EFBBBFE38182610D0A620D630A"},
            {"Shift-JIS", "CR+LF", "82A0610D0A620D0A630D0A"},
            {"Shift-JIS", "CR", "82A0610D620D630D"},
            {"Shift-JIS", "LF", "82A0610A620A630A"}}
        For i As Integer = 0 To cases.GetUpperBound(0)
            f.cmbWriteCode.Text = cases(i, 0)
            f.cmbWriteConvertCRLF.Text = cases(i, 1)
            ' BitConverter writes bytes as "XX-XX", so removing the dashes leaves plain hex to
            ' compare against the row.
            Assert.Equal(cases(i, 2), BitConverter.ToString(Run("out" & i & ".txt")).Replace("-", ""))
        Next
        ' The endings are left unchanged for this run, so any difference from the first row comes
        ' from the removal option alone.
        f.chkRemoveCRLF.Checked = True
        f.cmbWriteConvertCRLF.Text = "変更しない"
        Assert.Equal("82A0610D0A6263", BitConverter.ToString(Run("removed.txt")).Replace("-", ""))
    End Sub

End Class
