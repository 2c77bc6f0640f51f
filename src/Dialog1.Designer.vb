Namespace Puzzle
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog1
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Radio1 = New System.Windows.Forms.RadioButton()
        Me.Radio2 = New System.Windows.Forms.RadioButton()
        Me.Radio3 = New System.Windows.Forms.RadioButton()
        Me.Radio4 = New System.Windows.Forms.RadioButton()
        Me.Radio5 = New System.Windows.Forms.RadioButton()
        Me.Picture1 = New System.Windows.Forms.PictureBox()
        Me.Picture2 = New System.Windows.Forms.PictureBox()
        Me.Picture3 = New System.Windows.Forms.PictureBox()
        Me.Picture4 = New System.Windows.Forms.PictureBox()
        Me.Picture5 = New System.Windows.Forms.PictureBox()
        Me.Picture6 = New System.Windows.Forms.PictureBox()
        Me.Picture7 = New System.Windows.Forms.PictureBox()
        Me.Picture8 = New System.Windows.Forms.PictureBox()
        Me.Picture9 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Back_Picture = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Back_Picture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(408, 329)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Play"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Radio1
        '
        Me.Radio1.AutoSize = True
        Me.Radio1.Checked = True
        Me.Radio1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio1.Location = New System.Drawing.Point(408, 100)
        Me.Radio1.Name = "Radio1"
        Me.Radio1.Size = New System.Drawing.Size(47, 21)
        Me.Radio1.TabIndex = 1
        Me.Radio1.TabStop = True
        Me.Radio1.Text = "3*3"
        Me.Radio1.UseVisualStyleBackColor = True
        '
        'Radio2
        '
        Me.Radio2.AutoSize = True
        Me.Radio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio2.Location = New System.Drawing.Point(409, 135)
        Me.Radio2.Name = "Radio2"
        Me.Radio2.Size = New System.Drawing.Size(47, 21)
        Me.Radio2.TabIndex = 2
        Me.Radio2.TabStop = True
        Me.Radio2.Text = "4*4"
        Me.Radio2.UseVisualStyleBackColor = True
        '
        'Radio3
        '
        Me.Radio3.AutoSize = True
        Me.Radio3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio3.Location = New System.Drawing.Point(409, 170)
        Me.Radio3.Name = "Radio3"
        Me.Radio3.Size = New System.Drawing.Size(47, 21)
        Me.Radio3.TabIndex = 3
        Me.Radio3.TabStop = True
        Me.Radio3.Text = "5*5"
        Me.Radio3.UseVisualStyleBackColor = True
        '
        'Radio4
        '
        Me.Radio4.AutoSize = True
        Me.Radio4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio4.Location = New System.Drawing.Point(409, 205)
        Me.Radio4.Name = "Radio4"
        Me.Radio4.Size = New System.Drawing.Size(47, 21)
        Me.Radio4.TabIndex = 4
        Me.Radio4.TabStop = True
        Me.Radio4.Text = "6*6"
        Me.Radio4.UseVisualStyleBackColor = True
        '
        'Radio5
        '
        Me.Radio5.AutoSize = True
        Me.Radio5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Radio5.Location = New System.Drawing.Point(409, 240)
        Me.Radio5.Name = "Radio5"
        Me.Radio5.Size = New System.Drawing.Size(47, 21)
        Me.Radio5.TabIndex = 5
        Me.Radio5.TabStop = True
        Me.Radio5.Text = "7*7"
        Me.Radio5.UseVisualStyleBackColor = True
        '
        'Picture1
        '
        Me.Picture1.Location = New System.Drawing.Point(11, 11)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.Size(100, 100)
        Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture1.TabIndex = 6
        Me.Picture1.TabStop = False
        '
        'Picture2
        '
        Me.Picture2.Location = New System.Drawing.Point(141, 11)
        Me.Picture2.Name = "Picture2"
        Me.Picture2.Size = New System.Drawing.Size(100, 100)
        Me.Picture2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture2.TabIndex = 7
        Me.Picture2.TabStop = False
        '
        'Picture3
        '
        Me.Picture3.Location = New System.Drawing.Point(273, 11)
        Me.Picture3.Name = "Picture3"
        Me.Picture3.Size = New System.Drawing.Size(100, 100)
        Me.Picture3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture3.TabIndex = 8
        Me.Picture3.TabStop = False
        '
        'Picture4
        '
        Me.Picture4.Location = New System.Drawing.Point(11, 133)
        Me.Picture4.Name = "Picture4"
        Me.Picture4.Size = New System.Drawing.Size(100, 100)
        Me.Picture4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture4.TabIndex = 9
        Me.Picture4.TabStop = False
        '
        'Picture5
        '
        Me.Picture5.Location = New System.Drawing.Point(141, 135)
        Me.Picture5.Name = "Picture5"
        Me.Picture5.Size = New System.Drawing.Size(100, 100)
        Me.Picture5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture5.TabIndex = 10
        Me.Picture5.TabStop = False
        '
        'Picture6
        '
        Me.Picture6.Location = New System.Drawing.Point(273, 135)
        Me.Picture6.Name = "Picture6"
        Me.Picture6.Size = New System.Drawing.Size(100, 100)
        Me.Picture6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture6.TabIndex = 11
        Me.Picture6.TabStop = False
        '
        'Picture7
        '
        Me.Picture7.Location = New System.Drawing.Point(11, 259)
        Me.Picture7.Name = "Picture7"
        Me.Picture7.Size = New System.Drawing.Size(100, 100)
        Me.Picture7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture7.TabIndex = 12
        Me.Picture7.TabStop = False
        '
        'Picture8
        '
        Me.Picture8.Location = New System.Drawing.Point(141, 259)
        Me.Picture8.Name = "Picture8"
        Me.Picture8.Size = New System.Drawing.Size(100, 100)
        Me.Picture8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture8.TabIndex = 13
        Me.Picture8.TabStop = False
        '
        'Picture9
        '
        Me.Picture9.Location = New System.Drawing.Point(273, 259)
        Me.Picture9.Name = "Picture9"
        Me.Picture9.Size = New System.Drawing.Size(100, 100)
        Me.Picture9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Picture9.TabIndex = 14
        Me.Picture9.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(400, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 17)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Change This Picture"
        '
        'Back_Picture
        '
        Me.Back_Picture.BackColor = System.Drawing.Color.CornflowerBlue
        Me.Back_Picture.Location = New System.Drawing.Point(-4, 1)
        Me.Back_Picture.Name = "Back_Picture"
        Me.Back_Picture.Size = New System.Drawing.Size(120, 120)
        Me.Back_Picture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.Back_Picture.TabIndex = 16
        Me.Back_Picture.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(400, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(162, 17)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Restore Default Pictures"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(400, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(133, 17)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Set Default Pictures"
        '
        'Dialog1
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(566, 370)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Picture9)
        Me.Controls.Add(Me.Picture8)
        Me.Controls.Add(Me.Picture7)
        Me.Controls.Add(Me.Picture6)
        Me.Controls.Add(Me.Picture5)
        Me.Controls.Add(Me.Picture4)
        Me.Controls.Add(Me.Picture3)
        Me.Controls.Add(Me.Picture2)
        Me.Controls.Add(Me.Picture1)
        Me.Controls.Add(Me.Radio5)
        Me.Controls.Add(Me.Radio4)
        Me.Controls.Add(Me.Radio3)
        Me.Controls.Add(Me.Radio2)
        Me.Controls.Add(Me.Radio1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Back_Picture)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialog1"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "New Game"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Back_Picture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Radio1 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio2 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio3 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio4 As System.Windows.Forms.RadioButton
    Friend WithEvents Radio5 As System.Windows.Forms.RadioButton
    Friend WithEvents Picture1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture2 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture3 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture4 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture5 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture6 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture7 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture8 As System.Windows.Forms.PictureBox
    Friend WithEvents Picture9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Back_Picture As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
End Namespace
