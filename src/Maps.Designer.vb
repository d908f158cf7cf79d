<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maps
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Maps))
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.lbl_Inactive = New System.Windows.Forms.Label()
        Me.lsv_Inactive = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ctm_HaloMaps = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ct_SelectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ct_DeselectAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_Cancel = New System.Windows.Forms.ToolStripMenuItem()
        Me.But_Activate = New System.Windows.Forms.Button()
        Me.But_Deactivate = New System.Windows.Forms.Button()
        Me.lsv_Active = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lbl_Active = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.txt_Logs = New System.Windows.Forms.RichTextBox()
        Me.ctm_HaloLog = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ct_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.ct_SelectAllText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_Save = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_CancelText = New System.Windows.Forms.ToolStripMenuItem()
        Me.ct_MapActions = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_CopyMaps = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_DeleteMaps = New System.Windows.Forms.ToolStripMenuItem()
        Me.prg_Active = New System.Windows.Forms.ProgressBar()
        Me.prg_Inactive = New System.Windows.Forms.ProgressBar()
        Me.ct_Help = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.ct_Help1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPage2.SuspendLayout()
        Me.ctm_HaloMaps.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.ctm_HaloLog.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.prg_Inactive)
        Me.TabPage2.Controls.Add(Me.lbl_Inactive)
        Me.TabPage2.Controls.Add(Me.lsv_Inactive)
        Me.TabPage2.Controls.Add(Me.But_Activate)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(484, 240)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Inactive Halo CD Maps"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'lbl_Inactive
        '
        Me.lbl_Inactive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Inactive.AutoSize = True
        Me.lbl_Inactive.Location = New System.Drawing.Point(8, 219)
        Me.lbl_Inactive.Name = "lbl_Inactive"
        Me.lbl_Inactive.Size = New System.Drawing.Size(83, 13)
        Me.lbl_Inactive.TabIndex = 5
        Me.lbl_Inactive.Text = "0 Inactive Maps"
        '
        'lsv_Inactive
        '
        Me.lsv_Inactive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.lsv_Inactive.CheckBoxes = True
        Me.lsv_Inactive.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lsv_Inactive.ContextMenuStrip = Me.ctm_HaloMaps
        Me.lsv_Inactive.FullRowSelect = True
        Me.lsv_Inactive.GridLines = True
        Me.lsv_Inactive.Location = New System.Drawing.Point(8, 6)
        Me.lsv_Inactive.MultiSelect = False
        Me.lsv_Inactive.Name = "lsv_Inactive"
        Me.lsv_Inactive.Size = New System.Drawing.Size(468, 202)
        Me.lsv_Inactive.TabIndex = 4
        Me.lsv_Inactive.UseCompatibleStateImageBehavior = False
        Me.lsv_Inactive.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "File Name"
        Me.ColumnHeader4.Width = 150
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Size"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 100
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Date"
        Me.ColumnHeader6.Width = 140
        '
        'ctm_HaloMaps
        '
        Me.ctm_HaloMaps.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ct_MapActions, Me.ToolStripMenuItem4, Me.ct_SelectAll, Me.ct_DeselectAll, Me.ToolStripMenuItem2, Me.ct_Help, Me.ToolStripMenuItem6, Me.ct_Cancel})
        Me.ctm_HaloMaps.Name = "ctm_HaloMaps"
        Me.ctm_HaloMaps.Size = New System.Drawing.Size(144, 132)
        '
        'ct_SelectAll
        '
        Me.ct_SelectAll.Name = "ct_SelectAll"
        Me.ct_SelectAll.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ct_SelectAll.ShowShortcutKeys = False
        Me.ct_SelectAll.Size = New System.Drawing.Size(143, 22)
        Me.ct_SelectAll.Text = "&Select All"
        '
        'ct_DeselectAll
        '
        Me.ct_DeselectAll.Name = "ct_DeselectAll"
        Me.ct_DeselectAll.Size = New System.Drawing.Size(143, 22)
        Me.ct_DeselectAll.Text = "&Deselect All"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(140, 6)
        '
        'ct_Cancel
        '
        Me.ct_Cancel.Name = "ct_Cancel"
        Me.ct_Cancel.Size = New System.Drawing.Size(143, 22)
        Me.ct_Cancel.Text = "&Cancel"
        '
        'But_Activate
        '
        Me.But_Activate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Activate.Location = New System.Drawing.Point(336, 214)
        Me.But_Activate.Name = "But_Activate"
        Me.But_Activate.Size = New System.Drawing.Size(140, 23)
        Me.But_Activate.TabIndex = 3
        Me.But_Activate.Text = "Set Selection Active"
        Me.But_Activate.UseVisualStyleBackColor = True
        '
        'But_Deactivate
        '
        Me.But_Deactivate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.But_Deactivate.Location = New System.Drawing.Point(286, 214)
        Me.But_Deactivate.Name = "But_Deactivate"
        Me.But_Deactivate.Size = New System.Drawing.Size(140, 23)
        Me.But_Deactivate.TabIndex = 1
        Me.But_Deactivate.Text = "Set Selection Inactive"
        Me.But_Deactivate.UseVisualStyleBackColor = True
        '
        'lsv_Active
        '
        Me.lsv_Active.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.lsv_Active.CheckBoxes = True
        Me.lsv_Active.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lsv_Active.ContextMenuStrip = Me.ctm_HaloMaps
        Me.lsv_Active.FullRowSelect = True
        Me.lsv_Active.GridLines = True
        Me.lsv_Active.Location = New System.Drawing.Point(8, 6)
        Me.lsv_Active.MultiSelect = False
        Me.lsv_Active.Name = "lsv_Active"
        Me.lsv_Active.Size = New System.Drawing.Size(418, 202)
        Me.lsv_Active.TabIndex = 0
        Me.lsv_Active.UseCompatibleStateImageBehavior = False
        Me.lsv_Active.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "File Name"
        Me.ColumnHeader1.Width = 150
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Size"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date"
        Me.ColumnHeader3.Width = 140
        '
        'lbl_Active
        '
        Me.lbl_Active.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_Active.AutoSize = True
        Me.lbl_Active.Location = New System.Drawing.Point(8, 219)
        Me.lbl_Active.Name = "lbl_Active"
        Me.lbl_Active.Size = New System.Drawing.Size(75, 13)
        Me.lbl_Active.TabIndex = 6
        Me.lbl_Active.Text = "0 Active Maps"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(492, 266)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.prg_Active)
        Me.TabPage1.Controls.Add(Me.lbl_Active)
        Me.TabPage1.Controls.Add(Me.But_Deactivate)
        Me.TabPage1.Controls.Add(Me.lsv_Active)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(434, 240)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Active Halo CD Maps"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.txt_Logs)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(484, 240)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Logs"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'txt_Logs
        '
        Me.txt_Logs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.txt_Logs.BackColor = System.Drawing.SystemColors.Window
        Me.txt_Logs.ContextMenuStrip = Me.ctm_HaloLog
        Me.txt_Logs.Font = New System.Drawing.Font("Lucida Console", 10.0!)
        Me.txt_Logs.HideSelection = False
        Me.txt_Logs.Location = New System.Drawing.Point(3, 3)
        Me.txt_Logs.Name = "txt_Logs"
        Me.txt_Logs.ReadOnly = True
        Me.txt_Logs.Size = New System.Drawing.Size(478, 234)
        Me.txt_Logs.TabIndex = 0
        Me.txt_Logs.Text = ""
        '
        'ctm_HaloLog
        '
        Me.ctm_HaloLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ct_Copy, Me.ct_SelectAllText, Me.ToolStripMenuItem1, Me.ct_Save, Me.ToolStripMenuItem3, Me.ct_Help1, Me.ToolStripMenuItem7, Me.ct_CancelText})
        Me.ctm_HaloLog.Name = "ctm_HaloLog"
        Me.ctm_HaloLog.Size = New System.Drawing.Size(129, 132)
        '
        'ct_Copy
        '
        Me.ct_Copy.Name = "ct_Copy"
        Me.ct_Copy.Size = New System.Drawing.Size(152, 22)
        Me.ct_Copy.Text = "&Copy"
        '
        'ct_SelectAllText
        '
        Me.ct_SelectAllText.Name = "ct_SelectAllText"
        Me.ct_SelectAllText.Size = New System.Drawing.Size(152, 22)
        Me.ct_SelectAllText.Text = "Select &All"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(149, 6)
        '
        'ct_Save
        '
        Me.ct_Save.Name = "ct_Save"
        Me.ct_Save.Size = New System.Drawing.Size(152, 22)
        Me.ct_Save.Text = "&Save"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(149, 6)
        '
        'ct_CancelText
        '
        Me.ct_CancelText.Name = "ct_CancelText"
        Me.ct_CancelText.Size = New System.Drawing.Size(152, 22)
        Me.ct_CancelText.Text = "Ca&ncel"
        '
        'ct_MapActions
        '
        Me.ct_MapActions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ct_CopyMaps, Me.ToolStripMenuItem5, Me.ct_DeleteMaps})
        Me.ct_MapActions.Name = "ct_MapActions"
        Me.ct_MapActions.Size = New System.Drawing.Size(143, 22)
        Me.ct_MapActions.Text = "&Map Actions"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(140, 6)
        '
        'ct_CopyMaps
        '
        Me.ct_CopyMaps.Name = "ct_CopyMaps"
        Me.ct_CopyMaps.Size = New System.Drawing.Size(165, 22)
        Me.ct_CopyMaps.Text = "&Copy Maps To..."
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(162, 6)
        '
        'ct_DeleteMaps
        '
        Me.ct_DeleteMaps.Name = "ct_DeleteMaps"
        Me.ct_DeleteMaps.Size = New System.Drawing.Size(165, 22)
        Me.ct_DeleteMaps.Text = "&Delete Maps..."
        '
        'prg_Active
        '
        Me.prg_Active.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prg_Active.Location = New System.Drawing.Point(155, 222)
        Me.prg_Active.Name = "prg_Active"
        Me.prg_Active.Size = New System.Drawing.Size(125, 15)
        Me.prg_Active.TabIndex = 7
        '
        'prg_Inactive
        '
        Me.prg_Inactive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.prg_Inactive.Location = New System.Drawing.Point(155, 222)
        Me.prg_Inactive.Name = "prg_Inactive"
        Me.prg_Inactive.Size = New System.Drawing.Size(175, 15)
        Me.prg_Inactive.TabIndex = 8
        '
        'ct_Help
        '
        Me.ct_Help.Name = "ct_Help"
        Me.ct_Help.Size = New System.Drawing.Size(143, 22)
        Me.ct_Help.Text = "&Help"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(140, 6)
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(149, 6)
        '
        'ct_Help1
        '
        Me.ct_Help1.Name = "ct_Help1"
        Me.ct_Help1.Size = New System.Drawing.Size(152, 22)
        Me.ct_Help1.Text = "&Help"
        '
        'Maps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(492, 266)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Maps"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Halo CE Maps Manager"
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ctm_HaloMaps.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.ctm_HaloLog.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents lbl_Inactive As System.Windows.Forms.Label
    Friend WithEvents lsv_Inactive As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctm_HaloMaps As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ct_SelectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct_DeselectAll As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct_Cancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents But_Activate As System.Windows.Forms.Button
    Friend WithEvents But_Deactivate As System.Windows.Forms.Button
    Friend WithEvents lsv_Active As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents lbl_Active As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents txt_Logs As System.Windows.Forms.RichTextBox
    Friend WithEvents ctm_HaloLog As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ct_Copy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct_SelectAllText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct_Save As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct_CancelText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct_MapActions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ct_CopyMaps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct_DeleteMaps As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents prg_Inactive As System.Windows.Forms.ProgressBar
    Friend WithEvents prg_Active As System.Windows.Forms.ProgressBar
    Friend WithEvents ct_Help As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ct_Help1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator

End Class
