<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmActivation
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmActivation))
        Me.TxtEmail = New System.Windows.Forms.TextBox()
        Me.BtnPurchase = New System.Windows.Forms.Button()
        Me.TxtConfirmPhone = New System.Windows.Forms.TextBox()
        Me.TxtConfirmOnline = New System.Windows.Forms.TextBox()
        Me.RDBasic = New System.Windows.Forms.RadioButton()
        Me.RDOnline = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RdPhone = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TXTActivation = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TxtNewSerial = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TXTS5 = New System.Windows.Forms.TextBox()
        Me.TXTS4 = New System.Windows.Forms.TextBox()
        Me.TXTS3 = New System.Windows.Forms.TextBox()
        Me.TXTS2 = New System.Windows.Forms.TextBox()
        Me.TXTS1 = New System.Windows.Forms.TextBox()
        Me.PicNo = New System.Windows.Forms.PictureBox()
        Me.PicOk = New System.Windows.Forms.PictureBox()
        Me.BtnStart = New System.Windows.Forms.Button()
        Me.TxtSerial = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GrpPur = New System.Windows.Forms.GroupBox()
        Me.RDCD = New System.Windows.Forms.RadioButton()
        Me.RDAdvanced = New System.Windows.Forms.RadioButton()
        Me.RDStandard = New System.Windows.Forms.RadioButton()
        Me.LblTrial = New System.Windows.Forms.Label()
        Me.Err = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.BtnTrial = New System.Windows.Forms.Button()
        Me.RDDemo = New System.Windows.Forms.RadioButton()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PicNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicOk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GrpPur.SuspendLayout()
        CType(Me.Err, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtEmail
        '
        Me.TxtEmail.Enabled = False
        Me.TxtEmail.Location = New System.Drawing.Point(34, 55)
        Me.TxtEmail.Name = "TxtEmail"
        Me.TxtEmail.Size = New System.Drawing.Size(385, 20)
        Me.TxtEmail.TabIndex = 1
        '
        'BtnPurchase
        '
        Me.BtnPurchase.Location = New System.Drawing.Point(316, 13)
        Me.BtnPurchase.Name = "BtnPurchase"
        Me.BtnPurchase.Size = New System.Drawing.Size(97, 24)
        Me.BtnPurchase.TabIndex = 4
        Me.BtnPurchase.Text = "Get Serial #"
        Me.BtnPurchase.UseVisualStyleBackColor = True
        '
        'TxtConfirmPhone
        '
        Me.TxtConfirmPhone.Enabled = False
        Me.TxtConfirmPhone.Location = New System.Drawing.Point(21, 352)
        Me.TxtConfirmPhone.Name = "TxtConfirmPhone"
        Me.TxtConfirmPhone.Size = New System.Drawing.Size(381, 20)
        Me.TxtConfirmPhone.TabIndex = 2
        '
        'TxtConfirmOnline
        '
        Me.TxtConfirmOnline.Enabled = False
        Me.TxtConfirmOnline.Location = New System.Drawing.Point(22, 326)
        Me.TxtConfirmOnline.Name = "TxtConfirmOnline"
        Me.TxtConfirmOnline.Size = New System.Drawing.Size(380, 20)
        Me.TxtConfirmOnline.TabIndex = 3
        '
        'RDBasic
        '
        Me.RDBasic.AutoSize = True
        Me.RDBasic.Checked = True
        Me.RDBasic.Location = New System.Drawing.Point(150, 17)
        Me.RDBasic.Name = "RDBasic"
        Me.RDBasic.Size = New System.Drawing.Size(81, 17)
        Me.RDBasic.TabIndex = 2
        Me.RDBasic.TabStop = True
        Me.RDBasic.Text = "Basic (Free)"
        Me.RDBasic.UseVisualStyleBackColor = True
        '
        'RDOnline
        '
        Me.RDOnline.AutoSize = True
        Me.RDOnline.Location = New System.Drawing.Point(9, 19)
        Me.RDOnline.Name = "RDOnline"
        Me.RDOnline.Size = New System.Drawing.Size(220, 17)
        Me.RDOnline.TabIndex = 0
        Me.RDOnline.TabStop = True
        Me.RDOnline.Text = "Get The Serial Online (Purchase Product)"
        Me.RDOnline.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(31, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(256, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "E-Mail (use the same e-mail which used in your order)"
        '
        'RdPhone
        '
        Me.RdPhone.AutoSize = True
        Me.RdPhone.Location = New System.Drawing.Point(9, 150)
        Me.RdPhone.Name = "RdPhone"
        Me.RdPhone.Size = New System.Drawing.Size(120, 17)
        Me.RdPhone.TabIndex = 6
        Me.RdPhone.TabStop = True
        Me.RdPhone.Text = "Get Serial By Phone"
        Me.RdPhone.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(31, 168)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Activation Key"
        '
        'TXTActivation
        '
        Me.TXTActivation.Enabled = False
        Me.TXTActivation.Location = New System.Drawing.Point(22, 404)
        Me.TXTActivation.Name = "TXTActivation"
        Me.TXTActivation.Size = New System.Drawing.Size(380, 20)
        Me.TXTActivation.TabIndex = 9
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox1.Controls.Add(Me.TxtNewSerial)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TXTS5)
        Me.GroupBox1.Controls.Add(Me.TXTS4)
        Me.GroupBox1.Controls.Add(Me.TXTS3)
        Me.GroupBox1.Controls.Add(Me.TXTS2)
        Me.GroupBox1.Controls.Add(Me.TXTS1)
        Me.GroupBox1.Controls.Add(Me.PicNo)
        Me.GroupBox1.Controls.Add(Me.PicOk)
        Me.GroupBox1.Controls.Add(Me.BtnStart)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 224)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(447, 76)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial"
        '
        'TxtNewSerial
        '
        Me.TxtNewSerial.Location = New System.Drawing.Point(30, 20)
        Me.TxtNewSerial.Name = "TxtNewSerial"
        Me.TxtNewSerial.Size = New System.Drawing.Size(385, 20)
        Me.TxtNewSerial.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(339, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "_"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(257, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "_"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(176, 18)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "_"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(97, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "_"
        '
        'TXTS5
        '
        Me.TXTS5.Location = New System.Drawing.Point(357, 20)
        Me.TXTS5.MaxLength = 7
        Me.TXTS5.Name = "TXTS5"
        Me.TXTS5.Size = New System.Drawing.Size(58, 20)
        Me.TXTS5.TabIndex = 11
        '
        'TXTS4
        '
        Me.TXTS4.Location = New System.Drawing.Point(276, 20)
        Me.TXTS4.MaxLength = 5
        Me.TXTS4.Name = "TXTS4"
        Me.TXTS4.Size = New System.Drawing.Size(58, 20)
        Me.TXTS4.TabIndex = 10
        '
        'TXTS3
        '
        Me.TXTS3.Location = New System.Drawing.Point(194, 20)
        Me.TXTS3.MaxLength = 5
        Me.TXTS3.Name = "TXTS3"
        Me.TXTS3.Size = New System.Drawing.Size(58, 20)
        Me.TXTS3.TabIndex = 9
        '
        'TXTS2
        '
        Me.TXTS2.Location = New System.Drawing.Point(115, 20)
        Me.TXTS2.MaxLength = 5
        Me.TXTS2.Name = "TXTS2"
        Me.TXTS2.Size = New System.Drawing.Size(58, 20)
        Me.TXTS2.TabIndex = 8
        '
        'TXTS1
        '
        Me.TXTS1.Location = New System.Drawing.Point(34, 20)
        Me.TXTS1.MaxLength = 5
        Me.TXTS1.Name = "TXTS1"
        Me.TXTS1.Size = New System.Drawing.Size(58, 20)
        Me.TXTS1.TabIndex = 7
        '
        'PicNo
        '
        Me.PicNo.Image = My.Resources.Resources.close1
        Me.PicNo.Location = New System.Drawing.Point(421, 21)
        Me.PicNo.Name = "PicNo"
        Me.PicNo.Size = New System.Drawing.Size(23, 20)
        Me.PicNo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicNo.TabIndex = 6
        Me.PicNo.TabStop = False
        Me.PicNo.Visible = False
        '
        'PicOk
        '
        Me.PicOk.Image = My.Resources.Resources.ok
        Me.PicOk.Location = New System.Drawing.Point(421, 21)
        Me.PicOk.Name = "PicOk"
        Me.PicOk.Size = New System.Drawing.Size(23, 20)
        Me.PicOk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicOk.TabIndex = 5
        Me.PicOk.TabStop = False
        Me.PicOk.Visible = False
        '
        'BtnStart
        '
        Me.BtnStart.Location = New System.Drawing.Point(322, 43)
        Me.BtnStart.Name = "BtnStart"
        Me.BtnStart.Size = New System.Drawing.Size(97, 24)
        Me.BtnStart.TabIndex = 1
        Me.BtnStart.Text = "Register"
        Me.BtnStart.UseVisualStyleBackColor = True
        '
        'TxtSerial
        '
        Me.TxtSerial.Location = New System.Drawing.Point(21, 378)
        Me.TxtSerial.Name = "TxtSerial"
        Me.TxtSerial.Size = New System.Drawing.Size(381, 20)
        Me.TxtSerial.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.GroupBox2.Controls.Add(Me.GrpPur)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.RdPhone)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.RDOnline)
        Me.GroupBox2.Controls.Add(Me.TxtEmail)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(447, 129)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Register Version"
        '
        'GrpPur
        '
        Me.GrpPur.Controls.Add(Me.RDCD)
        Me.GrpPur.Controls.Add(Me.RDAdvanced)
        Me.GrpPur.Controls.Add(Me.RDStandard)
        Me.GrpPur.Controls.Add(Me.RDBasic)
        Me.GrpPur.Controls.Add(Me.BtnPurchase)
        Me.GrpPur.Enabled = False
        Me.GrpPur.Location = New System.Drawing.Point(11, 78)
        Me.GrpPur.Name = "GrpPur"
        Me.GrpPur.Size = New System.Drawing.Size(419, 41)
        Me.GrpPur.TabIndex = 3
        Me.GrpPur.TabStop = False
        Me.GrpPur.Text = "Select Your Version"
        '
        'RDCD
        '
        Me.RDCD.AutoSize = True
        Me.RDCD.Location = New System.Drawing.Point(273, 18)
        Me.RDCD.Name = "RDCD"
        Me.RDCD.Size = New System.Drawing.Size(40, 17)
        Me.RDCD.TabIndex = 3
        Me.RDCD.Text = "CD"
        Me.RDCD.UseVisualStyleBackColor = True
        Me.RDCD.Visible = False
        '
        'RDAdvanced
        '
        Me.RDAdvanced.AutoSize = True
        Me.RDAdvanced.Location = New System.Drawing.Point(6, 17)
        Me.RDAdvanced.Name = "RDAdvanced"
        Me.RDAdvanced.Size = New System.Drawing.Size(74, 17)
        Me.RDAdvanced.TabIndex = 0
        Me.RDAdvanced.Text = "Advanced"
        Me.RDAdvanced.UseVisualStyleBackColor = True
        '
        'RDStandard
        '
        Me.RDStandard.AutoSize = True
        Me.RDStandard.Location = New System.Drawing.Point(80, 17)
        Me.RDStandard.Name = "RDStandard"
        Me.RDStandard.Size = New System.Drawing.Size(68, 17)
        Me.RDStandard.TabIndex = 1
        Me.RDStandard.Text = "Standard"
        Me.RDStandard.UseVisualStyleBackColor = True
        '
        'LblTrial
        '
        Me.LblTrial.AutoSize = True
        Me.LblTrial.Location = New System.Drawing.Point(217, 51)
        Me.LblTrial.Name = "LblTrial"
        Me.LblTrial.Size = New System.Drawing.Size(0, 13)
        Me.LblTrial.TabIndex = 15
        '
        'Err
        '
        Me.Err.ContainerControl = Me
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.LblTrial)
        Me.GroupBox3.Controls.Add(Me.BtnTrial)
        Me.GroupBox3.Controls.Add(Me.RDDemo)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(447, 76)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Trial Version"
        '
        'BtnTrial
        '
        Me.BtnTrial.Location = New System.Drawing.Point(331, 13)
        Me.BtnTrial.Name = "BtnTrial"
        Me.BtnTrial.Size = New System.Drawing.Size(97, 24)
        Me.BtnTrial.TabIndex = 1
        Me.BtnTrial.Text = "Start Trial"
        Me.BtnTrial.UseVisualStyleBackColor = True
        '
        'RDDemo
        '
        Me.RDDemo.AutoSize = True
        Me.RDDemo.Checked = True
        Me.RDDemo.Location = New System.Drawing.Point(9, 17)
        Me.RDDemo.Name = "RDDemo"
        Me.RDDemo.Size = New System.Drawing.Size(204, 17)
        Me.RDDemo.TabIndex = 0
        Me.RDDemo.TabStop = True
        Me.RDDemo.Text = "TryThe Advanced Version For 21 Day"
        Me.RDDemo.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Location = New System.Drawing.Point(335, 48)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 24)
        Me.Button1.TabIndex = 16
        Me.Button1.Text = "Order"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.loading_gif_animation
        Me.PictureBox2.Location = New System.Drawing.Point(155, 110)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(147, 89)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 58
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Visible = False
        '
        'FrmActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(456, 308)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TxtConfirmOnline)
        Me.Controls.Add(Me.TxtConfirmPhone)
        Me.Controls.Add(Me.TXTActivation)
        Me.Controls.Add(Me.TxtSerial)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "FrmActivation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "-"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PicNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicOk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GrpPur.ResumeLayout(False)
        Me.GrpPur.PerformLayout()
        CType(Me.Err, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtEmail As System.Windows.Forms.TextBox
    Friend WithEvents BtnPurchase As System.Windows.Forms.Button
    Friend WithEvents TxtConfirmPhone As System.Windows.Forms.TextBox
    Friend WithEvents TxtConfirmOnline As System.Windows.Forms.TextBox
    Friend WithEvents RDBasic As System.Windows.Forms.RadioButton
    Friend WithEvents RDOnline As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RdPhone As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TXTActivation As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TxtSerial As System.Windows.Forms.TextBox
    Friend WithEvents BtnStart As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Err As System.Windows.Forms.ErrorProvider
    Friend WithEvents PicOk As System.Windows.Forms.PictureBox
    Friend WithEvents PicNo As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GrpPur As System.Windows.Forms.GroupBox
    Friend WithEvents RDAdvanced As System.Windows.Forms.RadioButton
    Friend WithEvents RDStandard As System.Windows.Forms.RadioButton
    Friend WithEvents RDCD As System.Windows.Forms.RadioButton
    Friend WithEvents LblTrial As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TXTS5 As System.Windows.Forms.TextBox
    Friend WithEvents TXTS4 As System.Windows.Forms.TextBox
    Friend WithEvents TXTS3 As System.Windows.Forms.TextBox
    Friend WithEvents TXTS2 As System.Windows.Forms.TextBox
    Friend WithEvents TXTS1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtNewSerial As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnTrial As System.Windows.Forms.Button
    Friend WithEvents RDDemo As System.Windows.Forms.RadioButton
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
End Class
