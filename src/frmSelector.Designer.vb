<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelector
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelector))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.lblFile = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.lblAuthor = New System.Windows.Forms.Label()
        Me.btnGo = New System.Windows.Forms.Button()
        Me.lstBox = New System.Windows.Forms.ListBox()
        Me.chkDetail = New System.Windows.Forms.CheckBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.chkCount = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(26, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(89, 80)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Filter = "Text Files|*.txt"
        Me.OpenFileDialog1.RestoreDirectory = True
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(26, 30)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.Size = New System.Drawing.Size(328, 20)
        Me.txtFilename.TabIndex = 1
        '
        'lblFile
        '
        Me.lblFile.AutoSize = True
        Me.lblFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblFile.Location = New System.Drawing.Point(23, 10)
        Me.lblFile.Name = "lblFile"
        Me.lblFile.Size = New System.Drawing.Size(57, 15)
        Me.lblFile.TabIndex = 2
        Me.lblFile.Text = "Input File"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(360, 30)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(62, 23)
        Me.btnBrowse.TabIndex = 3
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'lblAuthor
        '
        Me.lblAuthor.AutoSize = True
        Me.lblAuthor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuthor.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.lblAuthor.Location = New System.Drawing.Point(153, 93)
        Me.lblAuthor.Name = "lblAuthor"
        Me.lblAuthor.Size = New System.Drawing.Size(164, 17)
        Me.lblAuthor.TabIndex = 4
        Me.lblAuthor.Text = "Designed and Written by"
        Me.lblAuthor.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGo
        '
        Me.btnGo.BackColor = System.Drawing.Color.Green
        Me.btnGo.ForeColor = System.Drawing.Color.White
        Me.btnGo.Location = New System.Drawing.Point(360, 56)
        Me.btnGo.Name = "btnGo"
        Me.btnGo.Size = New System.Drawing.Size(62, 30)
        Me.btnGo.TabIndex = 5
        Me.btnGo.Text = "Run"
        Me.btnGo.UseVisualStyleBackColor = False
        Me.btnGo.Visible = False
        '
        'lstBox
        '
        Me.lstBox.FormattingEnabled = True
        Me.lstBox.Location = New System.Drawing.Point(171, 114)
        Me.lstBox.Name = "lstBox"
        Me.lstBox.Size = New System.Drawing.Size(236, 43)
        Me.lstBox.TabIndex = 6
        Me.lstBox.Visible = False
        '
        'chkDetail
        '
        Me.chkDetail.AutoSize = True
        Me.chkDetail.BackColor = System.Drawing.Color.Maroon
        Me.chkDetail.Checked = True
        Me.chkDetail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDetail.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.chkDetail.Location = New System.Drawing.Point(137, 69)
        Me.chkDetail.Name = "chkDetail"
        Me.chkDetail.Size = New System.Drawing.Size(94, 17)
        Me.chkDetail.TabIndex = 7
        Me.chkDetail.Text = "Show Details?"
        Me.chkDetail.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.BackColor = System.Drawing.Color.Red
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(378, 127)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(62, 30)
        Me.btnClose.TabIndex = 8
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'chkCount
        '
        Me.chkCount.AutoSize = True
        Me.chkCount.BackColor = System.Drawing.Color.Maroon
        Me.chkCount.Checked = True
        Me.chkCount.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCount.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.chkCount.Location = New System.Drawing.Point(250, 69)
        Me.chkCount.Name = "chkCount"
        Me.chkCount.Size = New System.Drawing.Size(91, 17)
        Me.chkCount.TabIndex = 9
        Me.chkCount.Text = "Show Totals?"
        Me.chkCount.UseVisualStyleBackColor = False
        '
        'frmSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Maroon
        Me.ClientSize = New System.Drawing.Size(443, 160)
        Me.Controls.Add(Me.chkCount)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.chkDetail)
        Me.Controls.Add(Me.lstBox)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.lblAuthor)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.lblFile)
        Me.Controls.Add(Me.txtFilename)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSelector"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Selection"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtFilename As System.Windows.Forms.TextBox
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents lblAuthor As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents lstBox As System.Windows.Forms.ListBox
    Friend WithEvents chkDetail As System.Windows.Forms.CheckBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents chkCount As System.Windows.Forms.CheckBox

End Class
