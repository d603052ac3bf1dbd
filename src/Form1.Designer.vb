<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.srcBox = New System.Windows.Forms.TextBox()
        Me.btnSource = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnDes = New System.Windows.Forms.Button()
        Me.desBox = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnLink = New System.Windows.Forms.Button()
        Me.linkerBox = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.srcBox)
        Me.GroupBox1.Controls.Add(Me.btnSource)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox1.Location = New System.Drawing.Point(10, 10)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(1)
        Me.GroupBox1.Size = New System.Drawing.Size(355, 70)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RAppID Project Source Folder"
        '
        'srcBox
        '
        Me.srcBox.HideSelection = False
        Me.srcBox.Location = New System.Drawing.Point(18, 26)
        Me.srcBox.Multiline = True
        Me.srcBox.Name = "srcBox"
        Me.srcBox.Size = New System.Drawing.Size(243, 25)
        Me.srcBox.TabIndex = 0
        Me.srcBox.WordWrap = False
        '
        'btnSource
        '
        Me.btnSource.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSource.Location = New System.Drawing.Point(269, 26)
        Me.btnSource.Name = "btnSource"
        Me.btnSource.Size = New System.Drawing.Size(75, 25)
        Me.btnSource.TabIndex = 2
        Me.btnSource.Text = "Configure"
        Me.btnSource.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnDes)
        Me.GroupBox2.Controls.Add(Me.desBox)
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox2.Location = New System.Drawing.Point(10, 90)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(355, 70)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CodeWarrior 10.x Project Folder"
        '
        'btnDes
        '
        Me.btnDes.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnDes.Location = New System.Drawing.Point(269, 26)
        Me.btnDes.Name = "btnDes"
        Me.btnDes.Size = New System.Drawing.Size(75, 25)
        Me.btnDes.TabIndex = 3
        Me.btnDes.Text = "Configure"
        Me.btnDes.UseVisualStyleBackColor = False
        '
        'desBox
        '
        Me.desBox.Location = New System.Drawing.Point(18, 26)
        Me.desBox.Multiline = True
        Me.desBox.Name = "desBox"
        Me.desBox.Size = New System.Drawing.Size(243, 25)
        Me.desBox.TabIndex = 1
        Me.desBox.WordWrap = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnLink)
        Me.GroupBox3.Controls.Add(Me.linkerBox)
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.GroupBox3.Location = New System.Drawing.Point(10, 170)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(355, 70)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Linker Command File"
        '
        'btnLink
        '
        Me.btnLink.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLink.Location = New System.Drawing.Point(269, 26)
        Me.btnLink.Name = "btnLink"
        Me.btnLink.Size = New System.Drawing.Size(75, 25)
        Me.btnLink.TabIndex = 4
        Me.btnLink.Text = "Configure"
        Me.btnLink.UseVisualStyleBackColor = False
        '
        'linkerBox
        '
        Me.linkerBox.Location = New System.Drawing.Point(18, 26)
        Me.linkerBox.MaximumSize = New System.Drawing.Size(243, 30)
        Me.linkerBox.Multiline = True
        Me.linkerBox.Name = "linkerBox"
        Me.linkerBox.Size = New System.Drawing.Size(243, 25)
        Me.linkerBox.TabIndex = 2
        Me.linkerBox.WordWrap = False
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnOk.Location = New System.Drawing.Point(50, 255)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(255, 255)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(374, 293)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "CodeWarrior Project Maker 0.1"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents srcBox As System.Windows.Forms.TextBox
    Friend WithEvents btnSource As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDes As System.Windows.Forms.Button
    Friend WithEvents desBox As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnLink As System.Windows.Forms.Button
    Friend WithEvents linkerBox As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

End Class
