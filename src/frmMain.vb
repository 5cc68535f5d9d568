' Joins several text files into one output file, taking the inputs either from every matching file
' in a folder or from an ordered list the user builds. The list is held in two parallel list
' boxes: lstbTargetFile holds display names and lstbTargetPath holds full paths, and every add,
' remove and move handler updates both at the same index. btnBindRun_Click runs Chk_Config first
' and continues only when it returns 0, then calls Bind_Dir or Bind_Files depending on
' rbTargetDir. Both bind routines handle one file at a time: they read it with the chosen
' encoding, optionally strip stray line breaks, convert line endings, optionally add a CRLF
' separator, and append the result to the output file while advancing pbMain and labProgress.
Option Explicit On

Imports System.IO
Imports System.Text

Public Class frmMain

#Region "定数"

    ''' <summary>
    ''' Every message box on this form uses this as its caption.
    ''' </summary>
    Public Const strMsgTitle As String = "TextBinder(テキストファイル結合)"

#End Region

#Region "メニューイベント等"

    ''' <summary>
    ''' 終了
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mainMenuFileQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainMenuFileQuit.Click
        ' Application.Exit ends the whole application's message loop, not just this form.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' バージョン情報
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mainMenuHelpVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mainMenuHelpVersion.Click
        ' Shows a fixed about text with an OK button only; the result is not read.
        MessageBox.Show("TextBinder(テキストファイル結合)" + vbCrLf + vbCrLf + "バージョン 1.0.2" + vbCrLf + vbCrLf + "Copyright norrarex", strMsgTitle, MessageBoxButtons.OK)
    End Sub
#End Region

#Region "結合条件設定関連イベント"

    ''' <summary>
    ''' フォルダ参照ダイアログボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ダイアログからファイルを選択ボタン実行</remarks>
    Private Sub btnTargetDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetDir.Click
        ' Pressing the folder browse button also switches to folder mode, because btnBindRun_Click
        ' chooses between Bind_Dir and Bind_Files only by rbTargetDir.
        If Me.rbTargetDir.Checked = False Then
            Me.rbTargetDir.Checked = True
        End If

        ' On Cancel the current folder text stays as it was.
        If fbDialogReadDir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtTargetDir.Text = fbDialogReadDir.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' ファイルリスト追加
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAddTargetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTargetFile.Click
        ' Using the add button switches to file-list mode, just as the folder button switches to
        ' folder mode.
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If
        If Me.ofDialogReadFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim strExtension As String
            Dim strFilename As String = Path.GetFileName(Me.ofDialogReadFile.FileName)
            ' Only the lower-cased extension is compared, so "README.TXT" is accepted; any other
            ' extension is dropped without a message. The same extension list appears in the drop
            ' handler and in both bind routines, so changing the accepted types means editing all
            ' four.
            strExtension = Path.GetExtension(Me.ofDialogReadFile.FileName).ToLower
            Select Case strExtension
                Case ".txt", ".csv", ".tsv", ".log", ".bat", ".vbs", ".html", ".htm", ".alo", ".blo"
                    ' The name and the full path are added together so that index i in both boxes
                    ' refers to the same file; Bind_Files reads paths by the index of
                    ' lstbTargetFile. Adding the same file twice gives two entries, and it is
                    ' joined twice.
                    Me.lstbTargetFile.Items.Add(strFilename)
                    Me.lstbTargetPath.Items.Add(ofDialogReadFile.FileName)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' ファイルリストから削除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnRemoveTargetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoveTargetFile.Click
        ' Skips the removal when no entry is selected.
        If Me.lstbTargetFile.SelectedItem <> "" Then
            ' The path box is updated first, using lstbTargetFile.SelectedIndex, because once the
            ' entry is removed from lstbTargetFile its SelectedIndex no longer points at the
            ' removed position.
            Me.lstbTargetPath.Items.RemoveAt(Me.lstbTargetFile.SelectedIndex)
            Me.lstbTargetFile.Items.RemoveAt(Me.lstbTargetFile.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' ファイルリスト全削除
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnAllClearTargetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllClearTargetFile.Click
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If
        ' Both boxes are cleared together so they stay the same length.
        Me.lstbTargetPath.Items.Clear()
        Me.lstbTargetFile.Items.Clear()
    End Sub

    ''' <summary>
    ''' 上に移動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnUpTargetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpTargetFile.Click
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If

        If Me.lstbTargetFile.SelectedItem <> "" Then
            Dim i As Integer = Me.lstbTargetFile.SelectedIndex
            Dim strTargetFile As String
            Dim strTargetPath As String
            ' Index 0 is already at the top, so nothing moves. For i = 2 the pair is removed at 2
            ' and reinserted at 1 in both boxes, and index 1 is selected so repeated clicks keep
            ' moving the same file upward.
            If i <> 0 Then
                strTargetFile = Me.lstbTargetFile.SelectedItem.ToString
                strTargetPath = Me.lstbTargetPath.Items(i).ToString
                Me.lstbTargetPath.Items.RemoveAt(i)
                Me.lstbTargetFile.Items.RemoveAt(i)
                Me.lstbTargetPath.Items.Insert(i - 1, strTargetPath)
                Me.lstbTargetFile.Items.Insert(i - 1, strTargetFile)
                Me.lstbTargetPath.SelectedIndex = i - 1
                Me.lstbTargetFile.SelectedIndex = i - 1
            End If
        End If
    End Sub
    ''' <summary>
    ''' 下に移動
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnDownTargetFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownTargetFile.Click
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If
        If Me.lstbTargetFile.SelectedItem <> "" Then
            Dim i As Integer = Me.lstbTargetFile.SelectedIndex
            Dim strTargetFile As String
            Dim strTargetPath As String
            ' The last index (Count - 1) cannot move down. Otherwise the pair moves to i + 1; for
            ' example, in [a, b, c] moving a gives [b, c] after the removal and [b, a, c] after
            ' the insert at 1.
            If i <> Me.lstbTargetFile.Items.Count - 1 Then
                strTargetFile = Me.lstbTargetFile.SelectedItem.ToString
                strTargetPath = Me.lstbTargetPath.Items(i).ToString
                Me.lstbTargetPath.Items.RemoveAt(i)
                Me.lstbTargetFile.Items.RemoveAt(i)
                Me.lstbTargetPath.Items.Insert(i + 1, strTargetPath)
                Me.lstbTargetFile.Items.Insert(i + 1, strTargetFile)
                Me.lstbTargetPath.SelectedIndex = i + 1
                Me.lstbTargetFile.SelectedIndex = i + 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' ファイルリストクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ラジオボタンのファイル変換をチェックする</remarks>
    Private Sub lstbTargetFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstbTargetFile.Click
        ' Clicking the list counts as choosing file-list mode.
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' ファイルリストにドロップ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>リストにドロップされたファイルを追加する</remarks>
    Private Sub lstbTargetFile_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstbTargetFile.DragDrop
        If Me.rbTargetFile.Checked = False Then
            Me.rbTargetFile.Checked = True
        End If

        ' FileDrop data is an array of full paths, and DragEnter accepts only drags that carry
        ' this format. Paths are added in array order and go through the same extension filter as
        ' the add button.
        Dim strFilepath() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
        Dim i As Integer
        Dim strFilename As String
        Dim strExtension As String
        For i = 0 To strFilepath.Length - 1
            strFilename = Path.GetFileName(strFilepath(i))
            strExtension = Path.GetExtension(strFilepath(i)).ToLower
            Select Case strExtension
                Case ".txt", ".csv", ".tsv", ".log", ".bat", ".vbs", ".html", ".htm", ".alo", ".blo"
                    Me.lstbTargetFile.Items.Add(strFilename)
                    Me.lstbTargetPath.Items.Add(strFilepath(i))
            End Select
        Next
    End Sub

    ''' <summary>
    ''' ドラッグによるドロップ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks>ドロップされたデータをドロップするかどうかを判断する。</remarks>
    Private Sub lstbTargetFile_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstbTargetFile.DragEnter
        'ドラッグされているデータがファイルならコピー
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' Copy lets the DragDrop event fire; None refuses the drop, so DragDrop never runs for
            ' other data.
            e.Effect = DragDropEffects.Copy
        Else
            'その他のときは何もしない
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

#Region "結合設定関連イベント"
    ''' <summary>
    ''' 保存先フォルダボタンクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnWriteSaveDir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWriteSaveDir.Click
        ' This only fills the text box; Chk_Config later checks that the folder exists.
        If fbDialogWriteDir.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Me.txtWriteSaveDir.Text = fbDialogWriteDir.SelectedPath
        End If
    End Sub

#End Region

#Region "実行ボタン関連イベント"

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnBindRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBindRun.Click
        'チェック
        ' Chk_Config has already shown its message, so a failed check just stops here.
        If Chk_Config() = 1 Then
            Exit Sub
        End If

        ' Folder mode runs whenever rbTargetDir is checked; in any other state the file list is
        ' used.
        If Me.rbTargetDir.Checked = True Then
            Bind_Dir()
        Else
            Bind_Files()
        End If
    End Sub

    ''' <summary>
    ''' ディレクトリ指定の場合の結合処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Bind_Dir()
        Dim strFiles() As String
        Dim strFileText As StringBuilder = New StringBuilder
        Dim i As Integer


        ' GetFiles returns only the files directly in the folder, with any extension, so the count
        ' check below also counts files that the filter later skips.
        strFiles = IO.Directory.GetFiles(Me.txtTargetDir.Text)

        If strFiles.Length < 2 Then
            MessageBox.Show("指定されたフォルダには、ファイルが無いか、１つしかありません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Exit Sub
        Else
            '進行状況の更新
            pbMain.Minimum = 0
            pbMain.Maximum = strFiles.Length - 1
            pbMain.Step = 1
            ' Resetting Value to 0 makes a second run start the bar from empty.
            pbMain.Value = 0
            labProgress.Text = "0/" & strFiles.Length
        End If

        '保存先ファイルとディレクトリの設定
        Dim strSaveFile As String = Me.txtWriteSaveDir.Text & "\" & Me.txtWriteSaveFileName.Text

        ' strFileText holds one file's text at a time, and each pass appends that text to the
        ' output file.
        For i = 0 To strFiles.Length - 1
            'チェック用に拡張子を取っておく
            Dim strExtension As String = Path.GetExtension(strFiles(i)).ToLower
            '拡張子によるフィルタ
            Select Case strExtension
                ' Files with other extensions are not read, but they still advance the progress
                ' display below.
                Case ".txt", ".csv", ".tsv", ".log", ".bat", ".vbs", ".html", ".htm", ".alo", ".blo"
                    ' If cmbReadCodeAssign.Text is none of the three values, the file is read as
                    ' Shift-JIS.
                    Dim sr As System.IO.StreamReader
                    'デフォルトの場合は、
                    '読み込みの文字コードに従う
                    Select Case cmbReadCodeAssign.Text
                        ' The StreamReader(path, encoding) constructor still honours a byte-order
                        ' mark at the start of the file, so a UTF-8 file with a BOM is read as
                        ' UTF-8 even when this case is chosen.
                        Case "Shift-JIS"
                            sr = New System.IO.StreamReader(strFiles(i), System.Text.Encoding.GetEncoding("shift-jis"))
                            strFileText.Append(sr.ReadToEnd)
                            ' Dispose releases the file after ReadToEnd, before anything is
                            ' appended to the output.
                            sr.Dispose()
                        Case "EUC"
                            sr = New System.IO.StreamReader(strFiles(i), System.Text.Encoding.GetEncoding("euc-jp"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                        Case "UTF-8"
                            sr = New System.IO.StreamReader(strFiles(i), System.Text.Encoding.GetEncoding("utf-8"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                        Case Else
                            sr = New System.IO.StreamReader(strFiles(i), System.Text.Encoding.GetEncoding("shift-jis"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()

                    End Select
                    If chkRemoveCRLF.Checked = True Then
                        ' Removes lone line breaks but keeps real CRLF pairs. Each CRLF is first
                        ' swapped for the marker string, then every lone CR and LF is deleted,
                        ' then the marker becomes CRLF again. For "a\r\nb\nc" the result is
                        ' "a\r\nbc". The marker must not appear in the file's own text, or that
                        ' text would also turn into CRLF.
                        strFileText.Replace(vbCrLf, "jfoijeあaojgoaいjgoijgolajghうagjaiajfojefoijwoaiえfjeoiwajefoiaおjfoiafjiajefかoajfoaw")
                        strFileText.Replace(vbCr, "")
                        strFileText.Replace(vbLf, "")
                        strFileText.Replace("jfoijeあaojgoaいjgoijgolajghうagjaiajfojefoijwoaiえfjeoiwajefoiaおjfoiafjiajefかoajfoaw", vbCrLf)
                    End If

                    '改行コードの変換
                    Select Case cmbWriteConvertCRLF.Text
                        ' Every break is first made LF and then turned into CRLF; converting CRLF
                        ' first keeps it from becoming CR CR LF. For "a\r\nb\rc\nd" the steps give
                        ' "a\nb\rc\nd", then "a\nb\nc\nd", then "a\r\nb\r\nc\r\nd". Any value
                        ' other than the three names leaves line endings as read.
                        Case "CR+LF"
                            strFileText.Replace(vbCrLf, vbLf)
                            strFileText.Replace(vbCr, vbLf)
                            strFileText.Replace(vbLf, vbCrLf)
                        Case "CR"
                            ' CRLF is folded to CR before lone LF is replaced, or each CRLF would
                            ' end up as two CRs; "a\r\nb\nc" becomes "a\rb\rc".
                            strFileText.Replace(vbCrLf, vbCr)
                            strFileText.Replace(vbLf, vbCr)
                        Case "LF"
                            ' Same order for LF: "a\r\nb\rc" becomes "a\nb\nc".
                            strFileText.Replace(vbCrLf, vbLf)
                            strFileText.Replace(vbCr, vbLf)
                    End Select

                    '改行コードでファイルを区切る場合
                    If chkWriteAddCRLF.Checked = True Then
                        ' The separator is appended after the conversion, so it is CRLF even when
                        ' CR or LF was chosen.
                        strFileText.Append(vbCrLf)
                    End If
                    'テキストファイルに保存
                    Select Case cmbWriteCode.Text
                        Case "Shift-JIS"
                            ' AppendAllText creates the file if it is missing and otherwise writes
                            ' to its end, so any content already in the output file stays in front
                            ' of the joined text. Each call opens and closes the file. A read or
                            ' write exception is not caught in this method, so files appended
                            ' before it stay in the output.
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding(932))
                        Case "EUC"
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding(51932))
                        Case "UTF-8"
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding("utf-8"))
                        Case Else
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding("shift-jis"))
                    End Select
            End Select
            '進行状況の更新
            pbMain.PerformStep()
            ' The bar and the label count every file, including ones the extension filter
            ' skipped. PerformStep stops at Maximum, which is the file count minus one.
            labProgress.Text = i + 1 & "/" & strFiles.Length
            ' DoEvents lets pbMain and labProgress repaint during the loop; it also lets other
            ' queued clicks run before the next file.
            Application.DoEvents()
            ' Emptying the builder makes the next file start from nothing; without this, earlier
            ' files' text would be written out again.
            strFileText.Remove(0, strFileText.Length)
        Next
    End Sub

    ''' <summary>
    ''' ファイル指定の場合の処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Bind_Files()

        Dim strFileText As StringBuilder = New StringBuilder
        Dim i As Integer
        Dim strTargetFile As String

        ' This is the same two-file minimum that Chk_Config already enforces in file mode.
        If Me.lstbTargetFile.Items.Count < 2 Then
            MessageBox.Show("ファイルが指定されていないか、１つしかありません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Exit Sub
        Else
            '進行状況の更新
            pbMain.Minimum = 0
            ' The bar runs from 0 to Count - 1 and the label counts up to Count, as in Bind_Dir.
            pbMain.Maximum = Me.lstbTargetFile.Items.Count - 1
            pbMain.Step = 1
            pbMain.Value = 0
            labProgress.Text = "0/" & Me.lstbTargetFile.Items.Count
        End If


        '保存先ファイルとディレクトリの設定
        Dim strSaveFile As String = Me.txtWriteSaveDir.Text & "\" & Me.txtWriteSaveFileName.Text

        ' The loop count comes from lstbTargetFile and the paths from lstbTargetPath, so it relies
        ' on the two boxes having the same length.
        For i = 0 To Me.lstbTargetFile.Items.Count - 1
            'チェック用に拡張子を取っておく
            strTargetFile = Me.lstbTargetPath.Items(i).ToString
            ' The add button and the drop handler already filter by this list, so entries added
            ' through them always pass here.
            Dim strExtension As String = Path.GetExtension(strTargetFile).ToLower
            '拡張子によるフィルタ
            Select Case strExtension
                Case ".txt", ".csv", ".tsv", ".log", ".bat", ".vbs", ".html", ".htm", ".alo", ".blo"
                    Dim sr As System.IO.StreamReader
                    '読み込みの場合の設定
                    'デフォルトの場合は、
                    '読み込みの文字コードに従う
                    Select Case cmbReadCodeAssign.Text
                        ' Reading, line-break cleanup, conversion, separator and append follow the
                        ' same sequence as Bind_Dir; a change to one routine usually needs the
                        ' same change in the other.
                        Case "Shift-JIS"
                            sr = New System.IO.StreamReader(strTargetFile, System.Text.Encoding.GetEncoding("shift-jis"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                        Case "EUC"
                            sr = New System.IO.StreamReader(strTargetFile, System.Text.Encoding.GetEncoding("euc-jp"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                        Case "UTF-8"
                            sr = New System.IO.StreamReader(strTargetFile, System.Text.Encoding.GetEncoding("utf-8"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                        Case Else
                            sr = New System.IO.StreamReader(strTargetFile, System.Text.Encoding.GetEncoding("shift-jis"))
                            strFileText.Append(sr.ReadToEnd)
                            sr.Dispose()
                    End Select

                    If chkRemoveCRLF.Checked = True Then
                        ' Keeps CRLF pairs through the marker and deletes lone CR and LF, as in
                        ' Bind_Dir.
                        strFileText.Replace(vbCrLf, "jfoijeあaojgoaいjgoijgolajghうagjaiajfojefoijwoaiえfjeoiwajefoiaおjfoiafjiajefかoajfoaw")
                        strFileText.Replace(vbCr, "")
                        strFileText.Replace(vbLf, "")
                        strFileText.Replace("jfoijeあaojgoaいjgoijgolajghうagjaiajfojefoijwoaiえfjeoiwajefoiaおjfoiafjiajefかoajfoaw", vbCrLf)
                    End If

                    '改行コードの変換
                    Select Case cmbWriteConvertCRLF.Text
                        Case "CR+LF"
                            strFileText.Replace(vbCrLf, vbLf)
                            strFileText.Replace(vbCr, vbLf)
                            strFileText.Replace(vbLf, vbCrLf)
                        Case "CR"
                            strFileText.Replace(vbCrLf, vbCr)
                            strFileText.Replace(vbLf, vbCr)
                        Case "LF"
                            strFileText.Replace(vbCrLf, vbLf)
                            strFileText.Replace(vbCr, vbLf)
                    End Select

                    '改行コードでファイルを区切る場合
                    If chkWriteAddCRLF.Checked = True Then
                        ' This separator is also added after conversion, so it is always CRLF.
                        strFileText.Append(vbCrLf)
                    End If
                    'テキストファイルに保存
                    Select Case cmbWriteCode.Text
                        Case "Shift-JIS"
                            ' The output file is appended to, not replaced, as in Bind_Dir.
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding(932))
                        Case "EUC"
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding(51932))
                        Case "UTF-8"
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding("utf-8"))
                        Case Else
                            File.AppendAllText(strSaveFile, strFileText.ToString, System.Text.Encoding.GetEncoding("shift-jis"))
                    End Select
            End Select
            '進行状況の更新
            pbMain.PerformStep()
            ' Because every listed entry passes the filter, this label counts files actually
            ' appended.
            labProgress.Text = i + 1 & "/" & Me.lstbTargetFile.Items.Count
            Application.DoEvents()
            ' Clears the text before the next file.
            strFileText.Remove(0, strFileText.Length)
        Next
    End Sub

    ''' <summary>
    ''' 設定のチェック
    ''' </summary>
    ''' <returns>問題があれば１を返し、処理を中止する</returns>
    ''' <remarks></remarks>
    Private Function Chk_Config() As Integer
        'ターゲットのチェック
        If Me.rbTargetDir.Checked = True Then
            ' Returns 1 at the first failed check, after showing its message, and 0 when all
            ' checks pass. In folder mode an empty path or a missing folder is rejected here; the
            ' file count is checked in Bind_Dir.
            If Me.txtTargetDir.Text = "" Then
                MessageBox.Show("結合対象のフォルダが指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
                Return 1
            End If
            If Not Directory.Exists(Me.txtTargetDir.Text) Then
                MessageBox.Show("結合対象のフォルダが見つかりません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
                Return 1
            End If
        ElseIf Me.lstbTargetFile.Items.Count < 2 Then
            ' In file mode only the list length is checked here; the paths themselves are not
            ' checked until they are opened for reading.
            MessageBox.Show("結合ファイルは、2つ以上のテキスト形式ファイルを設定してください。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If

        '読み込み設定のチェック
        If Me.rbReadCodeAssign.Checked = True Then
            ' The read-encoding box is checked only when rbReadCodeAssign is checked. The bind
            ' routines read cmbReadCodeAssign.Text either way and use Shift-JIS for any value that
            ' is not one of the three names.
            If Me.cmbReadCodeAssign.Text = "" Then
                MessageBox.Show("読み込み設定の文字コードが指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
                Return 1
            End If
        End If

        '書き出し設定のチェック
        If Me.cmbWriteCode.Text = "" Then
            ' Only an empty value is rejected; a typed value other than the three names falls to
            ' the Shift-JIS branch when writing.
            MessageBox.Show("結合設定の文字コードが指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If
        If Me.cmbWriteConvertCRLF.Text = "" Then
            ' Only an empty value is rejected; an unrecognised value passes and leaves line
            ' endings unchanged in the bind routines.
            MessageBox.Show("結合設定の改行コード設定が指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If
        If Me.txtWriteSaveDir.Text = "" Then
            MessageBox.Show("結合設定の保存先フォルダが指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If
        ' The output folder must already exist; the bind routines join it to the file name with a
        ' backslash.
        If Not Directory.Exists(Me.txtWriteSaveDir.Text) Then
            MessageBox.Show("結合設定の保存先フォルダが見つかりません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If
        If Me.txtWriteSaveFileName.Text = "" Then
            ' The file name is only checked for being empty; if the file already exists, the
            ' joined text is appended to it.
            MessageBox.Show("結合設定の結合後のファイル名が指定されていません。" + vbCrLf + "処理を中止します。", strMsgTitle, MessageBoxButtons.OK)
            Return 1
        End If

        '問題がなければ０を返す
        Return 0
    End Function

#End Region

End Class
