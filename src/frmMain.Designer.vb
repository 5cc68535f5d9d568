<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.tscMain = New System.Windows.Forms.ToolStripContainer()
        Me.btnBindRun = New System.Windows.Forms.Button()
        Me.gbProgress = New System.Windows.Forms.GroupBox()
        Me.labProgress = New System.Windows.Forms.Label()
        Me.pbMain = New System.Windows.Forms.ProgressBar()
        Me.gbWriteConfig = New System.Windows.Forms.GroupBox()
        Me.chkRemoveCRLF = New System.Windows.Forms.CheckBox()
        Me.btnWriteSaveDir = New System.Windows.Forms.Button()
        Me.txtWriteSaveFileName = New System.Windows.Forms.TextBox()
        Me.txtWriteSaveDir = New System.Windows.Forms.TextBox()
        Me.labWriteSaveFileName = New System.Windows.Forms.Label()
        Me.labWriteSaveDir = New System.Windows.Forms.Label()
        Me.chkWriteAddCRLF = New System.Windows.Forms.CheckBox()
        Me.cmbWriteConvertCRLF = New System.Windows.Forms.ComboBox()
        Me.cmbWriteCode = New System.Windows.Forms.ComboBox()
        Me.labWriteConvertCRLF = New System.Windows.Forms.Label()
        Me.labWriteCode = New System.Windows.Forms.Label()
        Me.gbReadConfig = New System.Windows.Forms.GroupBox()
        Me.cmbReadCodeAssign = New System.Windows.Forms.ComboBox()
        Me.rbReadCodeAssign = New System.Windows.Forms.RadioButton()
        Me.labReadCode = New System.Windows.Forms.Label()
        Me.rbReadCodeAuto = New System.Windows.Forms.RadioButton()
        Me.gbTarget = New System.Windows.Forms.GroupBox()
        Me.btnDownTargetFile = New System.Windows.Forms.Button()
        Me.btnUpTargetFile = New System.Windows.Forms.Button()
        Me.lstbTargetPath = New System.Windows.Forms.ListBox()
        Me.btnAllClearTargetFile = New System.Windows.Forms.Button()
        Me.btnRemoveTargetFile = New System.Windows.Forms.Button()
        Me.btnAddTargetFile = New System.Windows.Forms.Button()
        Me.btnTargetDir = New System.Windows.Forms.Button()
        Me.lstbTargetFile = New System.Windows.Forms.ListBox()
        Me.txtTargetDir = New System.Windows.Forms.TextBox()
        Me.rbTargetFile = New System.Windows.Forms.RadioButton()
        Me.rbTargetDir = New System.Windows.Forms.RadioButton()
        Me.menuMain = New System.Windows.Forms.MenuStrip()
        Me.mainMenuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainMenuFileQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainMenuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mainMenuHelpVersion = New System.Windows.Forms.ToolStripMenuItem()
        Me.fbDialogReadDir = New System.Windows.Forms.FolderBrowserDialog()
        Me.fbDialogWriteDir = New System.Windows.Forms.FolderBrowserDialog()
        Me.ofDialogReadFile = New System.Windows.Forms.OpenFileDialog()
        Me.tscMain.ContentPanel.SuspendLayout()
        Me.tscMain.TopToolStripPanel.SuspendLayout()
        Me.tscMain.SuspendLayout()
        Me.gbProgress.SuspendLayout()
        Me.gbWriteConfig.SuspendLayout()
        Me.gbReadConfig.SuspendLayout()
        Me.gbTarget.SuspendLayout()
        Me.menuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'tscMain
        '
        '
        'tscMain.ContentPanel
        '
        Me.tscMain.ContentPanel.Controls.Add(Me.btnBindRun)
        Me.tscMain.ContentPanel.Controls.Add(Me.gbProgress)
        Me.tscMain.ContentPanel.Controls.Add(Me.gbWriteConfig)
        Me.tscMain.ContentPanel.Controls.Add(Me.gbReadConfig)
        Me.tscMain.ContentPanel.Controls.Add(Me.gbTarget)
        Me.tscMain.ContentPanel.Size = New System.Drawing.Size(418, 484)
        Me.tscMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tscMain.Location = New System.Drawing.Point(0, 0)
        Me.tscMain.Name = "tscMain"
        Me.tscMain.Size = New System.Drawing.Size(418, 508)
        Me.tscMain.TabIndex = 0
        Me.tscMain.Text = "ToolStripContainer1"
        '
        'tscMain.TopToolStripPanel
        '
        Me.tscMain.TopToolStripPanel.Controls.Add(Me.menuMain)
        '
        'btnBindRun
        '
        Me.btnBindRun.Location = New System.Drawing.Point(94, 412)
        Me.btnBindRun.Name = "btnBindRun"
        Me.btnBindRun.Size = New System.Drawing.Size(240, 23)
        Me.btnBindRun.TabIndex = 4
        Me.btnBindRun.Text = "ファイルの結合を開始する"
        Me.btnBindRun.UseVisualStyleBackColor = True
        '
        'gbProgress
        '
        Me.gbProgress.Controls.Add(Me.labProgress)
        Me.gbProgress.Controls.Add(Me.pbMain)
        Me.gbProgress.Location = New System.Drawing.Point(3, 436)
        Me.gbProgress.Name = "gbProgress"
        Me.gbProgress.Size = New System.Drawing.Size(412, 39)
        Me.gbProgress.TabIndex = 3
        Me.gbProgress.TabStop = False
        Me.gbProgress.Text = "進捗状況"
        '
        'labProgress
        '
        Me.labProgress.AutoSize = True
        Me.labProgress.Location = New System.Drawing.Point(321, 18)
        Me.labProgress.Name = "labProgress"
        Me.labProgress.Size = New System.Drawing.Size(80, 12)
        Me.labProgress.TabIndex = 1
        Me.labProgress.Text = "設定してください"
        '
        'pbMain
        '
        Me.pbMain.Location = New System.Drawing.Point(9, 15)
        Me.pbMain.Name = "pbMain"
        Me.pbMain.Size = New System.Drawing.Size(307, 18)
        Me.pbMain.TabIndex = 0
        '
        'gbWriteConfig
        '
        Me.gbWriteConfig.Controls.Add(Me.chkRemoveCRLF)
        Me.gbWriteConfig.Controls.Add(Me.btnWriteSaveDir)
        Me.gbWriteConfig.Controls.Add(Me.txtWriteSaveFileName)
        Me.gbWriteConfig.Controls.Add(Me.txtWriteSaveDir)
        Me.gbWriteConfig.Controls.Add(Me.labWriteSaveFileName)
        Me.gbWriteConfig.Controls.Add(Me.labWriteSaveDir)
        Me.gbWriteConfig.Controls.Add(Me.chkWriteAddCRLF)
        Me.gbWriteConfig.Controls.Add(Me.cmbWriteConvertCRLF)
        Me.gbWriteConfig.Controls.Add(Me.cmbWriteCode)
        Me.gbWriteConfig.Controls.Add(Me.labWriteConvertCRLF)
        Me.gbWriteConfig.Controls.Add(Me.labWriteCode)
        Me.gbWriteConfig.Location = New System.Drawing.Point(3, 276)
        Me.gbWriteConfig.Name = "gbWriteConfig"
        Me.gbWriteConfig.Size = New System.Drawing.Size(412, 130)
        Me.gbWriteConfig.TabIndex = 2
        Me.gbWriteConfig.TabStop = False
        Me.gbWriteConfig.Text = "結合設定"
        '
        'chkRemoveCRLF
        '
        Me.chkRemoveCRLF.AutoSize = True
        Me.chkRemoveCRLF.Location = New System.Drawing.Point(286, 41)
        Me.chkRemoveCRLF.Name = "chkRemoveCRLF"
        Me.chkRemoveCRLF.Size = New System.Drawing.Size(113, 16)
        Me.chkRemoveCRLF.TabIndex = 9
        Me.chkRemoveCRLF.Text = "CRとLFを除去する"
        Me.chkRemoveCRLF.UseVisualStyleBackColor = True
        '
        'btnWriteSaveDir
        '
        Me.btnWriteSaveDir.Location = New System.Drawing.Point(348, 82)
        Me.btnWriteSaveDir.Name = "btnWriteSaveDir"
        Me.btnWriteSaveDir.Size = New System.Drawing.Size(26, 23)
        Me.btnWriteSaveDir.TabIndex = 8
        Me.btnWriteSaveDir.Text = "…"
        Me.btnWriteSaveDir.UseVisualStyleBackColor = True
        '
        'txtWriteSaveFileName
        '
        Me.txtWriteSaveFileName.Location = New System.Drawing.Point(116, 105)
        Me.txtWriteSaveFileName.Name = "txtWriteSaveFileName"
        Me.txtWriteSaveFileName.Size = New System.Drawing.Size(228, 19)
        Me.txtWriteSaveFileName.TabIndex = 8
        '
        'txtWriteSaveDir
        '
        Me.txtWriteSaveDir.Location = New System.Drawing.Point(116, 84)
        Me.txtWriteSaveDir.Name = "txtWriteSaveDir"
        Me.txtWriteSaveDir.Size = New System.Drawing.Size(228, 19)
        Me.txtWriteSaveDir.TabIndex = 7
        '
        'labWriteSaveFileName
        '
        Me.labWriteSaveFileName.AutoSize = True
        Me.labWriteSaveFileName.Location = New System.Drawing.Point(12, 108)
        Me.labWriteSaveFileName.Name = "labWriteSaveFileName"
        Me.labWriteSaveFileName.Size = New System.Drawing.Size(97, 12)
        Me.labWriteSaveFileName.TabIndex = 6
        Me.labWriteSaveFileName.Text = "結合後のファイル名"
        '
        'labWriteSaveDir
        '
        Me.labWriteSaveDir.AutoSize = True
        Me.labWriteSaveDir.Location = New System.Drawing.Point(12, 87)
        Me.labWriteSaveDir.Name = "labWriteSaveDir"
        Me.labWriteSaveDir.Size = New System.Drawing.Size(76, 12)
        Me.labWriteSaveDir.TabIndex = 5
        Me.labWriteSaveDir.Text = "保存先フォルダ"
        '
        'chkWriteAddCRLF
        '
        Me.chkWriteAddCRLF.AutoSize = True
        Me.chkWriteAddCRLF.Location = New System.Drawing.Point(12, 64)
        Me.chkWriteAddCRLF.Name = "chkWriteAddCRLF"
        Me.chkWriteAddCRLF.Size = New System.Drawing.Size(277, 16)
        Me.chkWriteAddCRLF.TabIndex = 4
        Me.chkWriteAddCRLF.Text = "結合するファイルとファイルの間に改行コードを挿入する"
        Me.chkWriteAddCRLF.UseVisualStyleBackColor = True
        '
        'cmbWriteConvertCRLF
        '
        Me.cmbWriteConvertCRLF.FormattingEnabled = True
        Me.cmbWriteConvertCRLF.Items.AddRange(New Object() {"変更しない", "CR+LF", "CR", "LF"})
        Me.cmbWriteConvertCRLF.Location = New System.Drawing.Point(159, 38)
        Me.cmbWriteConvertCRLF.Name = "cmbWriteConvertCRLF"
        Me.cmbWriteConvertCRLF.Size = New System.Drawing.Size(121, 20)
        Me.cmbWriteConvertCRLF.TabIndex = 3
        Me.cmbWriteConvertCRLF.Text = "変更しない"
        '
        'cmbWriteCode
        '
        Me.cmbWriteCode.FormattingEnabled = True
        Me.cmbWriteCode.Items.AddRange(New Object() {"Shift-JIS", "EUC", "UTF-8"})
        Me.cmbWriteCode.Location = New System.Drawing.Point(159, 16)
        Me.cmbWriteCode.Name = "cmbWriteCode"
        Me.cmbWriteCode.Size = New System.Drawing.Size(121, 20)
        Me.cmbWriteCode.TabIndex = 2
        Me.cmbWriteCode.Text = "Shift-JIS"
        '
        'labWriteConvertCRLF
        '
        Me.labWriteConvertCRLF.AutoSize = True
        Me.labWriteConvertCRLF.Location = New System.Drawing.Point(10, 41)
        Me.labWriteConvertCRLF.Name = "labWriteConvertCRLF"
        Me.labWriteConvertCRLF.Size = New System.Drawing.Size(143, 12)
        Me.labWriteConvertCRLF.TabIndex = 1
        Me.labWriteConvertCRLF.Text = "作成するファイルの改行コード"
        '
        'labWriteCode
        '
        Me.labWriteCode.AutoSize = True
        Me.labWriteCode.Location = New System.Drawing.Point(10, 19)
        Me.labWriteCode.Name = "labWriteCode"
        Me.labWriteCode.Size = New System.Drawing.Size(143, 12)
        Me.labWriteCode.TabIndex = 0
        Me.labWriteCode.Text = "作成するファイルの文字コード"
        '
        'gbReadConfig
        '
        Me.gbReadConfig.Controls.Add(Me.cmbReadCodeAssign)
        Me.gbReadConfig.Controls.Add(Me.rbReadCodeAssign)
        Me.gbReadConfig.Controls.Add(Me.labReadCode)
        Me.gbReadConfig.Controls.Add(Me.rbReadCodeAuto)
        Me.gbReadConfig.Location = New System.Drawing.Point(3, 209)
        Me.gbReadConfig.Name = "gbReadConfig"
        Me.gbReadConfig.Size = New System.Drawing.Size(412, 61)
        Me.gbReadConfig.TabIndex = 1
        Me.gbReadConfig.TabStop = False
        Me.gbReadConfig.Text = "読み込み設定"
        '
        'cmbReadCodeAssign
        '
        Me.cmbReadCodeAssign.FormattingEnabled = True
        Me.cmbReadCodeAssign.Items.AddRange(New Object() {"Shift-JIS", "EUC", "UTF-8"})
        Me.cmbReadCodeAssign.Location = New System.Drawing.Point(26, 35)
        Me.cmbReadCodeAssign.Name = "cmbReadCodeAssign"
        Me.cmbReadCodeAssign.Size = New System.Drawing.Size(121, 20)
        Me.cmbReadCodeAssign.TabIndex = 3
        Me.cmbReadCodeAssign.Text = "Shift-JIS"
        '
        'rbReadCodeAssign
        '
        Me.rbReadCodeAssign.AutoSize = True
        Me.rbReadCodeAssign.Location = New System.Drawing.Point(272, 12)
        Me.rbReadCodeAssign.Name = "rbReadCodeAssign"
        Me.rbReadCodeAssign.Size = New System.Drawing.Size(66, 16)
        Me.rbReadCodeAssign.TabIndex = 2
        Me.rbReadCodeAssign.Text = "指定する"
        Me.rbReadCodeAssign.UseVisualStyleBackColor = True
        Me.rbReadCodeAssign.Visible = False
        '
        'labReadCode
        '
        Me.labReadCode.AutoSize = True
        Me.labReadCode.Location = New System.Drawing.Point(8, 20)
        Me.labReadCode.Name = "labReadCode"
        Me.labReadCode.Size = New System.Drawing.Size(158, 12)
        Me.labReadCode.TabIndex = 1
        Me.labReadCode.Text = "入力ファイルの文字コードの設定"
        '
        'rbReadCodeAuto
        '
        Me.rbReadCodeAuto.AutoSize = True
        Me.rbReadCodeAuto.Checked = True
        Me.rbReadCodeAuto.Location = New System.Drawing.Point(195, 12)
        Me.rbReadCodeAuto.Name = "rbReadCodeAuto"
        Me.rbReadCodeAuto.Size = New System.Drawing.Size(71, 16)
        Me.rbReadCodeAuto.TabIndex = 0
        Me.rbReadCodeAuto.TabStop = True
        Me.rbReadCodeAuto.Text = "自動認識"
        Me.rbReadCodeAuto.UseVisualStyleBackColor = True
        Me.rbReadCodeAuto.Visible = False
        '
        'gbTarget
        '
        Me.gbTarget.Controls.Add(Me.btnDownTargetFile)
        Me.gbTarget.Controls.Add(Me.btnUpTargetFile)
        Me.gbTarget.Controls.Add(Me.lstbTargetPath)
        Me.gbTarget.Controls.Add(Me.btnAllClearTargetFile)
        Me.gbTarget.Controls.Add(Me.btnRemoveTargetFile)
        Me.gbTarget.Controls.Add(Me.btnAddTargetFile)
        Me.gbTarget.Controls.Add(Me.btnTargetDir)
        Me.gbTarget.Controls.Add(Me.lstbTargetFile)
        Me.gbTarget.Controls.Add(Me.txtTargetDir)
        Me.gbTarget.Controls.Add(Me.rbTargetFile)
        Me.gbTarget.Controls.Add(Me.rbTargetDir)
        Me.gbTarget.Location = New System.Drawing.Point(3, 9)
        Me.gbTarget.Name = "gbTarget"
        Me.gbTarget.Size = New System.Drawing.Size(412, 194)
        Me.gbTarget.TabIndex = 0
        Me.gbTarget.TabStop = False
        Me.gbTarget.Text = "結合対象となるファイル"
        '
        'btnDownTargetFile
        '
        Me.btnDownTargetFile.Location = New System.Drawing.Point(375, 162)
        Me.btnDownTargetFile.Name = "btnDownTargetFile"
        Me.btnDownTargetFile.Size = New System.Drawing.Size(26, 23)
        Me.btnDownTargetFile.TabIndex = 10
        Me.btnDownTargetFile.Text = "↓"
        Me.btnDownTargetFile.UseVisualStyleBackColor = True
        '
        'btnUpTargetFile
        '
        Me.btnUpTargetFile.Location = New System.Drawing.Point(348, 162)
        Me.btnUpTargetFile.Name = "btnUpTargetFile"
        Me.btnUpTargetFile.Size = New System.Drawing.Size(26, 23)
        Me.btnUpTargetFile.TabIndex = 9
        Me.btnUpTargetFile.Text = "↑"
        Me.btnUpTargetFile.UseVisualStyleBackColor = True
        '
        'lstbTargetPath
        '
        Me.lstbTargetPath.FormattingEnabled = True
        Me.lstbTargetPath.ItemHeight = 12
        Me.lstbTargetPath.Location = New System.Drawing.Point(211, 89)
        Me.lstbTargetPath.Name = "lstbTargetPath"
        Me.lstbTargetPath.Size = New System.Drawing.Size(120, 88)
        Me.lstbTargetPath.TabIndex = 8
        Me.lstbTargetPath.Visible = False
        '
        'btnAllClearTargetFile
        '
        Me.btnAllClearTargetFile.Location = New System.Drawing.Point(348, 135)
        Me.btnAllClearTargetFile.Name = "btnAllClearTargetFile"
        Me.btnAllClearTargetFile.Size = New System.Drawing.Size(53, 23)
        Me.btnAllClearTargetFile.TabIndex = 7
        Me.btnAllClearTargetFile.Text = "全消去"
        Me.btnAllClearTargetFile.UseVisualStyleBackColor = True
        '
        'btnRemoveTargetFile
        '
        Me.btnRemoveTargetFile.Location = New System.Drawing.Point(348, 110)
        Me.btnRemoveTargetFile.Name = "btnRemoveTargetFile"
        Me.btnRemoveTargetFile.Size = New System.Drawing.Size(53, 23)
        Me.btnRemoveTargetFile.TabIndex = 6
        Me.btnRemoveTargetFile.Text = "除外"
        Me.btnRemoveTargetFile.UseVisualStyleBackColor = True
        '
        'btnAddTargetFile
        '
        Me.btnAddTargetFile.Location = New System.Drawing.Point(348, 85)
        Me.btnAddTargetFile.Name = "btnAddTargetFile"
        Me.btnAddTargetFile.Size = New System.Drawing.Size(53, 23)
        Me.btnAddTargetFile.TabIndex = 5
        Me.btnAddTargetFile.Text = "追加"
        Me.btnAddTargetFile.UseVisualStyleBackColor = True
        '
        'btnTargetDir
        '
        Me.btnTargetDir.Location = New System.Drawing.Point(348, 35)
        Me.btnTargetDir.Name = "btnTargetDir"
        Me.btnTargetDir.Size = New System.Drawing.Size(26, 23)
        Me.btnTargetDir.TabIndex = 4
        Me.btnTargetDir.Text = "…"
        Me.btnTargetDir.UseVisualStyleBackColor = True
        '
        'lstbTargetFile
        '
        Me.lstbTargetFile.AllowDrop = True
        Me.lstbTargetFile.FormattingEnabled = True
        Me.lstbTargetFile.ItemHeight = 12
        Me.lstbTargetFile.Location = New System.Drawing.Point(26, 85)
        Me.lstbTargetFile.Name = "lstbTargetFile"
        Me.lstbTargetFile.Size = New System.Drawing.Size(318, 100)
        Me.lstbTargetFile.TabIndex = 3
        '
        'txtTargetDir
        '
        Me.txtTargetDir.Location = New System.Drawing.Point(26, 37)
        Me.txtTargetDir.Name = "txtTargetDir"
        Me.txtTargetDir.Size = New System.Drawing.Size(318, 19)
        Me.txtTargetDir.TabIndex = 2
        '
        'rbTargetFile
        '
        Me.rbTargetFile.AutoSize = True
        Me.rbTargetFile.Location = New System.Drawing.Point(9, 66)
        Me.rbTargetFile.Name = "rbTargetFile"
        Me.rbTargetFile.Size = New System.Drawing.Size(151, 16)
        Me.rbTargetFile.TabIndex = 1
        Me.rbTargetFile.Text = "ファイルを指定して結合する"
        Me.rbTargetFile.UseVisualStyleBackColor = True
        '
        'rbTargetDir
        '
        Me.rbTargetDir.AutoSize = True
        Me.rbTargetDir.Checked = True
        Me.rbTargetDir.Location = New System.Drawing.Point(9, 18)
        Me.rbTargetDir.Name = "rbTargetDir"
        Me.rbTargetDir.Size = New System.Drawing.Size(208, 16)
        Me.rbTargetDir.TabIndex = 0
        Me.rbTargetDir.TabStop = True
        Me.rbTargetDir.Text = "指定したフォルダ内のファイルを結合する"
        Me.rbTargetDir.UseVisualStyleBackColor = True
        '
        'menuMain
        '
        Me.menuMain.Dock = System.Windows.Forms.DockStyle.None
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mainMenuFile, Me.mainMenuHelp})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(418, 24)
        Me.menuMain.TabIndex = 0
        Me.menuMain.Text = "MenuStrip1"
        '
        'mainMenuFile
        '
        Me.mainMenuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mainMenuFileQuit})
        Me.mainMenuFile.Name = "mainMenuFile"
        Me.mainMenuFile.Size = New System.Drawing.Size(66, 20)
        Me.mainMenuFile.Text = "ファイル(&F)"
        '
        'mainMenuFileQuit
        '
        Me.mainMenuFileQuit.Image = My.Resources.Resources.close
        Me.mainMenuFileQuit.Name = "mainMenuFileQuit"
        Me.mainMenuFileQuit.Size = New System.Drawing.Size(109, 22)
        Me.mainMenuFileQuit.Text = "終了(&X)"
        '
        'mainMenuHelp
        '
        Me.mainMenuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mainMenuHelpVersion})
        Me.mainMenuHelp.Name = "mainMenuHelp"
        Me.mainMenuHelp.Size = New System.Drawing.Size(62, 20)
        Me.mainMenuHelp.Text = "ヘルプ(&H)"
        '
        'mainMenuHelpVersion
        '
        Me.mainMenuHelpVersion.Image = My.Resources.Resources.notice
        Me.mainMenuHelpVersion.Name = "mainMenuHelpVersion"
        Me.mainMenuHelpVersion.Size = New System.Drawing.Size(155, 22)
        Me.mainMenuHelpVersion.Text = "バージョン情報(&V)"
        '
        'fbDialogReadDir
        '
        Me.fbDialogReadDir.Description = "結合するファイルが保存されているフォルダを選択してください。"
        Me.fbDialogReadDir.ShowNewFolderButton = False
        '
        'fbDialogWriteDir
        '
        Me.fbDialogWriteDir.Description = "結合後のファイルを保存するフォルダを選択してください。"
        Me.fbDialogWriteDir.ShowNewFolderButton = False
        '
        'ofDialogReadFile
        '
        Me.ofDialogReadFile.FileName = "対象ファイル.txt"
        Me.ofDialogReadFile.Filter = "テキストファイル （*.txt）|*.txt|CSV形式 （*.csv）|*.csv|TSV形式 （*.tsv）|*.tsv|ログファイル （*.log）|*.log|バッチファイル （*.bat）|*.bat|VBスクリプト （*.vbs）|*.vbs|すべてのファイル|*.*"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(418, 508)
        Me.Controls.Add(Me.tscMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.menuMain
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = strMsgTitle
        Me.tscMain.ContentPanel.ResumeLayout(False)
        Me.tscMain.TopToolStripPanel.ResumeLayout(False)
        Me.tscMain.TopToolStripPanel.PerformLayout()
        Me.tscMain.ResumeLayout(False)
        Me.tscMain.PerformLayout()
        Me.gbProgress.ResumeLayout(False)
        Me.gbProgress.PerformLayout()
        Me.gbWriteConfig.ResumeLayout(False)
        Me.gbWriteConfig.PerformLayout()
        Me.gbReadConfig.ResumeLayout(False)
        Me.gbReadConfig.PerformLayout()
        Me.gbTarget.ResumeLayout(False)
        Me.gbTarget.PerformLayout()
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tscMain As System.Windows.Forms.ToolStripContainer
    Friend WithEvents gbTarget As System.Windows.Forms.GroupBox
    Friend WithEvents rbTargetFile As System.Windows.Forms.RadioButton
    Friend WithEvents rbTargetDir As System.Windows.Forms.RadioButton
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents lstbTargetFile As System.Windows.Forms.ListBox
    Friend WithEvents txtTargetDir As System.Windows.Forms.TextBox
    Friend WithEvents gbReadConfig As System.Windows.Forms.GroupBox
    Friend WithEvents btnAllClearTargetFile As System.Windows.Forms.Button
    Friend WithEvents btnRemoveTargetFile As System.Windows.Forms.Button
    Friend WithEvents btnAddTargetFile As System.Windows.Forms.Button
    Friend WithEvents btnTargetDir As System.Windows.Forms.Button
    Friend WithEvents cmbReadCodeAssign As System.Windows.Forms.ComboBox
    Friend WithEvents rbReadCodeAssign As System.Windows.Forms.RadioButton
    Friend WithEvents labReadCode As System.Windows.Forms.Label
    Friend WithEvents rbReadCodeAuto As System.Windows.Forms.RadioButton
    Friend WithEvents gbWriteConfig As System.Windows.Forms.GroupBox
    Friend WithEvents labWriteCode As System.Windows.Forms.Label
    Friend WithEvents cmbWriteConvertCRLF As System.Windows.Forms.ComboBox
    Friend WithEvents cmbWriteCode As System.Windows.Forms.ComboBox
    Friend WithEvents labWriteConvertCRLF As System.Windows.Forms.Label
    Friend WithEvents chkWriteAddCRLF As System.Windows.Forms.CheckBox
    Friend WithEvents gbProgress As System.Windows.Forms.GroupBox
    Friend WithEvents labProgress As System.Windows.Forms.Label
    Friend WithEvents pbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents btnWriteSaveDir As System.Windows.Forms.Button
    Friend WithEvents txtWriteSaveFileName As System.Windows.Forms.TextBox
    Friend WithEvents txtWriteSaveDir As System.Windows.Forms.TextBox
    Friend WithEvents labWriteSaveFileName As System.Windows.Forms.Label
    Friend WithEvents labWriteSaveDir As System.Windows.Forms.Label
    Friend WithEvents btnBindRun As System.Windows.Forms.Button
    Friend WithEvents mainMenuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainMenuFileQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents fbDialogReadDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents fbDialogWriteDir As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ofDialogReadFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lstbTargetPath As System.Windows.Forms.ListBox
    Friend WithEvents chkRemoveCRLF As System.Windows.Forms.CheckBox
    Friend WithEvents btnDownTargetFile As System.Windows.Forms.Button
    Friend WithEvents btnUpTargetFile As System.Windows.Forms.Button
    Friend WithEvents mainMenuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mainMenuHelpVersion As System.Windows.Forms.ToolStripMenuItem

End Class
