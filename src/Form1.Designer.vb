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
        Me.histogram_check = New System.Windows.Forms.CheckBox()
        Me.open_button = New System.Windows.Forms.Button()
        Me.picture = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'histogram_check
        '
        Me.histogram_check.AutoSize = True
        Me.histogram_check.Location = New System.Drawing.Point(93, 15)
        Me.histogram_check.Name = "histogram_check"
        Me.histogram_check.Size = New System.Drawing.Size(73, 17)
        Me.histogram_check.TabIndex = 1
        Me.histogram_check.Text = "Histogram"
        Me.histogram_check.UseVisualStyleBackColor = True
        '
        'open_button
        '
        Me.open_button.Location = New System.Drawing.Point(12, 12)
        Me.open_button.Name = "open_button"
        Me.open_button.Size = New System.Drawing.Size(75, 23)
        Me.open_button.TabIndex = 0
        Me.open_button.Text = "Open..."
        Me.open_button.UseVisualStyleBackColor = True
        '
        'picture
        '
        Me.picture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picture.Location = New System.Drawing.Point(12, 41)
        Me.picture.Name = "picture"
        Me.picture.Size = New System.Drawing.Size(360, 258)
        Me.picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picture.TabIndex = 2
        Me.picture.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Image files|*.bmp;*.gif;*.jpg;*.jpeg;*.png;*.tif;*.tiff"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 311)
        Me.Controls.Add(Me.picture)
        Me.Controls.Add(Me.open_button)
        Me.Controls.Add(Me.histogram_check)
        Me.Name = "Form1"
        Me.Text = "Form1"
        CType(Me.picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents histogram_check As System.Windows.Forms.CheckBox
    Friend WithEvents open_button As System.Windows.Forms.Button
    Friend WithEvents picture As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
