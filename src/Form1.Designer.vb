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
        Me.c3 = New System.Windows.Forms.ComboBox
        Me.c1 = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Text4 = New System.Windows.Forms.TextBox
        Me.Text3 = New System.Windows.Forms.TextBox
        Me.Picture = New System.Windows.Forms.PictureBox
        Me.Text2 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Text1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Rb2 = New System.Windows.Forms.RadioButton
        Me.Rb1 = New System.Windows.Forms.RadioButton
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser
        Me.dfile = New System.Windows.Forms.OpenFileDialog
        Me.folder = New System.Windows.Forms.FolderBrowserDialog
        Me.p1 = New System.Windows.Forms.PictureBox
        Me.p = New System.Windows.Forms.PictureBox
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'c3
        '
        Me.c3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.c3.Items.AddRange(New Object() {"Jpg", "Bmp", "Gif", "Tiff", "Png", "Emf", "Wmf"})
        Me.c3.Location = New System.Drawing.Point(76, 398)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(64, 21)
        Me.c3.TabIndex = 53
        '
        'c1
        '
        Me.c1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.c1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.c1.Items.AddRange(New Object() {"Pixels", "Percent"})
        Me.c1.Location = New System.Drawing.Point(106, 357)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(64, 21)
        Me.c1.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(20, 369)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 24)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Height"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(20, 345)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 24)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Width"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button4.Location = New System.Drawing.Point(244, 390)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(112, 23)
        Me.Button4.TabIndex = 49
        Me.Button4.Text = "Home Page"
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button3.Location = New System.Drawing.Point(252, 366)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 23)
        Me.Button3.TabIndex = 48
        Me.Button3.Text = "Process"
        '
        'Text4
        '
        Me.Text4.BackColor = System.Drawing.Color.White
        Me.Text4.Location = New System.Drawing.Point(60, 369)
        Me.Text4.MaxLength = 4
        Me.Text4.Name = "Text4"
        Me.Text4.Size = New System.Drawing.Size(40, 20)
        Me.Text4.TabIndex = 47
        '
        'Text3
        '
        Me.Text3.BackColor = System.Drawing.Color.White
        Me.Text3.Location = New System.Drawing.Point(60, 345)
        Me.Text3.MaxLength = 4
        Me.Text3.Name = "Text3"
        Me.Text3.Size = New System.Drawing.Size(40, 20)
        Me.Text3.TabIndex = 46
        '
        'Picture
        '
        Me.Picture.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Picture.BackColor = System.Drawing.Color.White
        Me.Picture.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Picture.Location = New System.Drawing.Point(40, 118)
        Me.Picture.Name = "Picture"
        Me.Picture.Size = New System.Drawing.Size(288, 218)
        Me.Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture.TabIndex = 45
        Me.Picture.TabStop = False
        '
        'Text2
        '
        Me.Text2.BackColor = System.Drawing.Color.White
        Me.Text2.Location = New System.Drawing.Point(76, 86)
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(200, 20)
        Me.Text2.TabIndex = 44
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button2.Location = New System.Drawing.Point(282, 84)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(72, 23)
        Me.Button2.TabIndex = 43
        Me.Button2.Text = "Browse..."
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 16)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Destination : "
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(282, 52)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(72, 23)
        Me.Button1.TabIndex = 41
        Me.Button1.Text = "Browse..."
        '
        'Text1
        '
        Me.Text1.BackColor = System.Drawing.Color.White
        Me.Text1.Location = New System.Drawing.Point(76, 54)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(200, 20)
        Me.Text1.TabIndex = 40
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 16)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Source : "
        '
        'Rb2
        '
        Me.Rb2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb2.Location = New System.Drawing.Point(204, 22)
        Me.Rb2.Name = "Rb2"
        Me.Rb2.Size = New System.Drawing.Size(144, 16)
        Me.Rb2.TabIndex = 38
        Me.Rb2.Text = "Resize multiple images"
        '
        'Rb1
        '
        Me.Rb1.Checked = True
        Me.Rb1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Rb1.Location = New System.Drawing.Point(60, 22)
        Me.Rb1.Name = "Rb1"
        Me.Rb1.Size = New System.Drawing.Size(128, 16)
        Me.Rb1.TabIndex = 37
        Me.Rb1.TabStop = True
        Me.Rb1.Text = "Resize single image"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(1, 425)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(367, 81)
        Me.WebBrowser1.TabIndex = 54
        '
        'dfile
        '
        Me.dfile.Filter = resources.GetString("dfile.Filter")
        '
        'folder
        '
        Me.folder.Description = "Please select the folder"
        '
        'p1
        '
        Me.p1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.p1.BackColor = System.Drawing.Color.White
        Me.p1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.p1.Location = New System.Drawing.Point(16, 176)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(344, 156)
        Me.p1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.p1.TabIndex = 56
        Me.p1.TabStop = False
        Me.p1.Visible = False
        '
        'p
        '
        Me.p.Image = CType(resources.GetObject("p.Image"), System.Drawing.Image)
        Me.p.Location = New System.Drawing.Point(8, 208)
        Me.p.Name = "p"
        Me.p.Size = New System.Drawing.Size(152, 120)
        Me.p.TabIndex = 55
        Me.p.TabStop = False
        Me.p.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(369, 508)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.c3)
        Me.Controls.Add(Me.c1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Text4)
        Me.Controls.Add(Me.Text3)
        Me.Controls.Add(Me.Picture)
        Me.Controls.Add(Me.Text2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Text1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Rb2)
        Me.Controls.Add(Me.Rb1)
        Me.Controls.Add(Me.p1)
        Me.Controls.Add(Me.p)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "ImRe 3.0 - Sample Tools"
        CType(Me.Picture, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents c3 As System.Windows.Forms.ComboBox
    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Picture As System.Windows.Forms.PictureBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Rb2 As System.Windows.Forms.RadioButton
    Friend WithEvents Rb1 As System.Windows.Forms.RadioButton
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents dfile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents folder As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents p As System.Windows.Forms.PictureBox

End Class
