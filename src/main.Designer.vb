<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(main))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btRemove = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.bxAddname = New System.Windows.Forms.TextBox
        Me.bticon = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.bxIcon = New System.Windows.Forms.TextBox
        Me.bxApp = New System.Windows.Forms.TextBox
        Me.btadd = New System.Windows.Forms.Button
        Me.OpenIcon = New System.Windows.Forms.OpenFileDialog
        Me.lbquote = New System.Windows.Forms.Label
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.btRemove)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bxAddname)
        Me.GroupBox1.Controls.Add(Me.bticon)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.bxIcon)
        Me.GroupBox1.Controls.Add(Me.bxApp)
        Me.GroupBox1.Controls.Add(Me.btadd)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(333, 133)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Option"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(238, 72)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(90, 54)
        Me.PictureBox1.TabIndex = 9
        Me.PictureBox1.TabStop = False
        '
        'btRemove
        '
        Me.btRemove.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btRemove.Location = New System.Drawing.Point(123, 103)
        Me.btRemove.Name = "btRemove"
        Me.btRemove.Size = New System.Drawing.Size(111, 23)
        Me.btRemove.TabIndex = 8
        Me.btRemove.Text = "Remove"
        Me.btRemove.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 77)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Name in Context Menu :"
        '
        'bxAddname
        '
        Me.bxAddname.Location = New System.Drawing.Point(123, 74)
        Me.bxAddname.MaxLength = 32
        Me.bxAddname.Name = "bxAddname"
        Me.bxAddname.Size = New System.Drawing.Size(111, 20)
        Me.bxAddname.TabIndex = 6
        '
        'bticon
        '
        Me.bticon.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.bticon.Location = New System.Drawing.Point(240, 43)
        Me.bticon.Name = "bticon"
        Me.bticon.Size = New System.Drawing.Size(90, 23)
        Me.bticon.TabIndex = 5
        Me.bticon.Text = "Icon...."
        Me.bticon.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Button3.Location = New System.Drawing.Point(240, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(90, 23)
        Me.Button3.TabIndex = 4
        Me.Button3.Text = "Browse...."
        Me.Button3.UseVisualStyleBackColor = False
        '
        'bxIcon
        '
        Me.bxIcon.Location = New System.Drawing.Point(6, 45)
        Me.bxIcon.Name = "bxIcon"
        Me.bxIcon.Size = New System.Drawing.Size(228, 20)
        Me.bxIcon.TabIndex = 3
        '
        'bxApp
        '
        Me.bxApp.Location = New System.Drawing.Point(6, 19)
        Me.bxApp.Name = "bxApp"
        Me.bxApp.Size = New System.Drawing.Size(228, 20)
        Me.bxApp.TabIndex = 2
        '
        'btadd
        '
        Me.btadd.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btadd.Location = New System.Drawing.Point(6, 103)
        Me.btadd.Name = "btadd"
        Me.btadd.Size = New System.Drawing.Size(118, 23)
        Me.btadd.TabIndex = 0
        Me.btadd.Text = "Add"
        Me.btadd.UseVisualStyleBackColor = False
        '
        'OpenIcon
        '
        Me.OpenIcon.Filter = "Icon File (*.ico)|*.ico|Library (*.exe;*.dll)|*.exe;*.dll"
        '
        'lbquote
        '
        Me.lbquote.AutoSize = True
        Me.lbquote.Location = New System.Drawing.Point(55, 272)
        Me.lbquote.Name = "lbquote"
        Me.lbquote.Size = New System.Drawing.Size(12, 13)
        Me.lbquote.TabIndex = 2
        Me.lbquote.Text = """"
        '
        'OpenFile
        '
        Me.OpenFile.Filter = "All File (*.*)|*.*|Program File (*.exe)|*.exe"
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(334, 135)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lbquote)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Desktop Context Menu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bticon As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents bxIcon As System.Windows.Forms.TextBox
    Friend WithEvents bxApp As System.Windows.Forms.TextBox
    Friend WithEvents btadd As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bxAddname As System.Windows.Forms.TextBox
    Friend WithEvents OpenIcon As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lbquote As System.Windows.Forms.Label
    Friend WithEvents btRemove As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog

End Class
