Namespace SyraVio
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUsbLicenseRequest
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
        Me.TxtBoxActivation = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRequest = New System.Windows.Forms.Button()
        Me.txtWriteBox = New System.Windows.Forms.TextBox()
        Me.btnActivate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBoxCode = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.nmLicNumber = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.OptComputer = New System.Windows.Forms.RadioButton()
        Me.optUSB = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.nmLicNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 497)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(434, 37)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Location = New System.Drawing.Point(126, 4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(153, 29)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Close"
        '
        'TxtBoxActivation
        '
        Me.TxtBoxActivation.Location = New System.Drawing.Point(9, 105)
        Me.TxtBoxActivation.Multiline = True
        Me.TxtBoxActivation.Name = "TxtBoxActivation"
        Me.TxtBoxActivation.Size = New System.Drawing.Size(323, 124)
        Me.TxtBoxActivation.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(261, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Copy and Paste any activation code in the box below:"
        '
        'btnRequest
        '
        Me.btnRequest.Location = New System.Drawing.Point(9, 342)
        Me.btnRequest.Name = "btnRequest"
        Me.btnRequest.Size = New System.Drawing.Size(147, 23)
        Me.btnRequest.TabIndex = 3
        Me.btnRequest.Text = "Request Activation"
        Me.btnRequest.UseVisualStyleBackColor = True
        '
        'txtWriteBox
        '
        Me.txtWriteBox.Enabled = False
        Me.txtWriteBox.Location = New System.Drawing.Point(8, 436)
        Me.txtWriteBox.Multiline = True
        Me.txtWriteBox.Name = "txtWriteBox"
        Me.txtWriteBox.Size = New System.Drawing.Size(414, 26)
        Me.txtWriteBox.TabIndex = 4
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(282, 406)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(147, 23)
        Me.btnActivate.TabIndex = 5
        Me.btnActivate.Text = "Activate"
        Me.btnActivate.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 408)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(121, 24)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Type or paste the activation code here"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Location = New System.Drawing.Point(6, 483)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(416, 15)
        Me.LinkLabel1.TabIndex = 7
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Click here to generate an activation request"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(46, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(323, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Or obtain an activation code from Priveno support and copy and paste the code in "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(-2, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(369, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "the box below, then you will be able to click 'Activate.' Your product will then " &
    "be activated."
        '
        'txtBoxCode
        '
        Me.txtBoxCode.Location = New System.Drawing.Point(8, 55)
        Me.txtBoxCode.Multiline = True
        Me.txtBoxCode.Name = "txtBoxCode"
        Me.txtBoxCode.Size = New System.Drawing.Size(423, 124)
        Me.txtBoxCode.TabIndex = 10
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(266, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Paste your activation request message to Priveno Systems"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(5, 311)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(198, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Record your license # in the uppermost box"
        '
        'nmLicNumber
        '
        Me.nmLicNumber.Location = New System.Drawing.Point(191, 305)
        Me.nmLicNumber.Maximum = New Decimal(New Integer() {879999999, 0, 0, 0})
        Me.nmLicNumber.Minimum = New Decimal(New Integer() {20000000, 0, 0, 0})
        Me.nmLicNumber.Name = "nmLicNumber"
        Me.nmLicNumber.Size = New System.Drawing.Size(139, 20)
        Me.nmLicNumber.TabIndex = 13
        Me.nmLicNumber.Value = New Decimal(New Integer() {410000000, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.OptComputer)
        Me.GroupBox1.Controls.Add(Me.optUSB)
        Me.GroupBox1.Controls.Add(Me.btnRequest)
        Me.GroupBox1.Controls.Add(Me.txtBoxCode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.nmLicNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(421, 371)
        Me.GroupBox1.TabIndex = 14
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Option 2."
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblEmail)
        Me.GroupBox2.Controls.Add(Me.txtEmail)
        Me.GroupBox2.Controls.Add(Me.TxtBoxActivation)
        Me.GroupBox2.Controls.Add(Me.LinkLabel1)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtWriteBox)
        Me.GroupBox2.Controls.Add(Me.btnActivate)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 377)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(428, 506)
        Me.GroupBox2.TabIndex = 15
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Option 1."
        '
        'lblEmail
        '
        Me.lblEmail.AutoSize = True
        Me.lblEmail.Location = New System.Drawing.Point(76, 464)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(71, 13)
        Me.lblEmail.TabIndex = 9
        Me.lblEmail.Text = "Email Address"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(78, 432)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(100, 20)
        Me.txtEmail.TabIndex = 8
        '
        'OptComputer
        '
        Me.OptComputer.AutoSize = True
        Me.OptComputer.Checked = True
        Me.OptComputer.Location = New System.Drawing.Point(4, 337)
        Me.OptComputer.Name = "OptComputer"
        Me.OptComputer.Size = New System.Drawing.Size(14, 13)
        Me.OptComputer.TabIndex = 20
        Me.OptComputer.TabStop = True
        Me.OptComputer.UseVisualStyleBackColor = True
        '
        'optUSB
        '
        Me.optUSB.AutoSize = True
        Me.optUSB.Location = New System.Drawing.Point(4, 348)
        Me.optUSB.Name = "optUSB"
        Me.optUSB.Size = New System.Drawing.Size(14, 13)
        Me.optUSB.TabIndex = 21
        Me.optUSB.UseVisualStyleBackColor = True
        '
        'dlgUsbLicenseRequest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(434, 920)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = My.Resources.Resources.Icon
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgUsbLicenseRequest"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Activation Request"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.nmLicNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents TxtBoxActivation As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnRequest As System.Windows.Forms.Button
    Friend WithEvents txtWriteBox As System.Windows.Forms.TextBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nmLicNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents OptComputer As System.Windows.Forms.RadioButton
    Friend WithEvents optUSB As System.Windows.Forms.RadioButton
End Class
End Namespace
