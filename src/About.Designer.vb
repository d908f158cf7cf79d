<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.txt_About = New System.Windows.Forms.RichTextBox()
        Me.But_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txt_About
        '
        Me.txt_About.BackColor = System.Drawing.SystemColors.Window
        Me.txt_About.Location = New System.Drawing.Point(12, 12)
        Me.txt_About.Name = "txt_About"
        Me.txt_About.ReadOnly = True
        Me.txt_About.Size = New System.Drawing.Size(370, 123)
        Me.txt_About.TabIndex = 0
        Me.txt_About.Text = resources.GetString("txt_About.Text")
        '
        'But_Close
        '
        Me.But_Close.Location = New System.Drawing.Point(307, 141)
        Me.But_Close.Name = "But_Close"
        Me.But_Close.Size = New System.Drawing.Size(75, 23)
        Me.But_Close.TabIndex = 1
        Me.But_Close.Text = "&Close"
        Me.But_Close.UseVisualStyleBackColor = True
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 176)
        Me.Controls.Add(Me.But_Close)
        Me.Controls.Add(Me.txt_About)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "About"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About & Help"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txt_About As System.Windows.Forms.RichTextBox
    Friend WithEvents But_Close As System.Windows.Forms.Button
End Class
