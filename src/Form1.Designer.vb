<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.label11 = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtLowValue = New System.Windows.Forms.TextBox()
        Me.panel1 = New System.Windows.Forms.Panel()
        Me.label8 = New System.Windows.Forms.Label()
        Me.txtBaudRate = New System.Windows.Forms.TextBox()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.cmbComPort = New System.Windows.Forms.ComboBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtHighValue = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.txtReadDIValue = New System.Windows.Forms.TextBox()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.label5 = New System.Windows.Forms.Label()
        Me.btnClearDILatch = New System.Windows.Forms.Button()
        Me.label10 = New System.Windows.Forms.Label()
        Me.label9 = New System.Windows.Forms.Label()
        Me.btnReadDI = New System.Windows.Forms.Button()
        Me.txtTotalChannel = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.panel1.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'label11
        '
        Me.label11.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label11.Location = New System.Drawing.Point(5, 178)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(215, 29)
        Me.label11.Text = "DI low latch value(HEX)"
        '
        'label7
        '
        Me.label7.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label7.Location = New System.Drawing.Point(8, 11)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(73, 33)
        Me.label7.Text = "Step 1:"
        '
        'txtLowValue
        '
        Me.txtLowValue.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtLowValue.Location = New System.Drawing.Point(233, 175)
        Me.txtLowValue.Name = "txtLowValue"
        Me.txtLowValue.Size = New System.Drawing.Size(80, 29)
        Me.txtLowValue.TabIndex = 32
        '
        'panel1
        '
        Me.panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel1.Controls.Add(Me.label8)
        Me.panel1.Controls.Add(Me.label7)
        Me.panel1.Controls.Add(Me.txtBaudRate)
        Me.panel1.Controls.Add(Me.txtAddress)
        Me.panel1.Controls.Add(Me.cmbComPort)
        Me.panel1.Controls.Add(Me.label4)
        Me.panel1.Controls.Add(Me.label3)
        Me.panel1.Controls.Add(Me.label1)
        Me.panel1.Location = New System.Drawing.Point(17, 15)
        Me.panel1.Name = "panel1"
        Me.panel1.Size = New System.Drawing.Size(274, 277)
        '
        'label8
        '
        Me.label8.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label8.Location = New System.Drawing.Point(71, 11)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(211, 65)
        Me.label8.Text = "Select com port and input address, baud rate to open com port"
        '
        'txtBaudRate
        '
        Me.txtBaudRate.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtBaudRate.Location = New System.Drawing.Point(137, 209)
        Me.txtBaudRate.Name = "txtBaudRate"
        Me.txtBaudRate.Size = New System.Drawing.Size(130, 29)
        Me.txtBaudRate.TabIndex = 9
        Me.txtBaudRate.Text = "9600"
        '
        'txtAddress
        '
        Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtAddress.Location = New System.Drawing.Point(136, 150)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(130, 29)
        Me.txtAddress.TabIndex = 8
        Me.txtAddress.Text = "01"
        '
        'cmbComPort
        '
        Me.cmbComPort.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.cmbComPort.Items.Add("0")
        Me.cmbComPort.Items.Add("1")
        Me.cmbComPort.Items.Add("2")
        Me.cmbComPort.Items.Add("3")
        Me.cmbComPort.Items.Add("4")
        Me.cmbComPort.Items.Add("5")
        Me.cmbComPort.Location = New System.Drawing.Point(138, 90)
        Me.cmbComPort.Name = "cmbComPort"
        Me.cmbComPort.Size = New System.Drawing.Size(130, 29)
        Me.cmbComPort.TabIndex = 7
        '
        'label4
        '
        Me.label4.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label4.Location = New System.Drawing.Point(8, 150)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(94, 29)
        Me.label4.Text = "Address"
        '
        'label3
        '
        Me.label3.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label3.Location = New System.Drawing.Point(8, 209)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(94, 29)
        Me.label3.Text = "Baud rate"
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label1.Location = New System.Drawing.Point(8, 90)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(94, 29)
        Me.label1.Text = "Com port"
        '
        'txtHighValue
        '
        Me.txtHighValue.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtHighValue.Location = New System.Drawing.Point(233, 140)
        Me.txtHighValue.Name = "txtHighValue"
        Me.txtHighValue.Size = New System.Drawing.Size(80, 29)
        Me.txtHighValue.TabIndex = 31
        '
        'label6
        '
        Me.label6.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label6.Location = New System.Drawing.Point(5, 140)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(222, 29)
        Me.label6.Text = "DI high latch value(HEX)"
        '
        'txtReadDIValue
        '
        Me.txtReadDIValue.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtReadDIValue.Location = New System.Drawing.Point(233, 105)
        Me.txtReadDIValue.Name = "txtReadDIValue"
        Me.txtReadDIValue.Size = New System.Drawing.Size(79, 29)
        Me.txtReadDIValue.TabIndex = 28
        '
        'panel2
        '
        Me.panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.panel2.Controls.Add(Me.label11)
        Me.panel2.Controls.Add(Me.txtLowValue)
        Me.panel2.Controls.Add(Me.txtHighValue)
        Me.panel2.Controls.Add(Me.label6)
        Me.panel2.Controls.Add(Me.txtReadDIValue)
        Me.panel2.Controls.Add(Me.label5)
        Me.panel2.Controls.Add(Me.btnClearDILatch)
        Me.panel2.Controls.Add(Me.label10)
        Me.panel2.Controls.Add(Me.label9)
        Me.panel2.Controls.Add(Me.btnReadDI)
        Me.panel2.Controls.Add(Me.txtTotalChannel)
        Me.panel2.Controls.Add(Me.label2)
        Me.panel2.Location = New System.Drawing.Point(297, 15)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(319, 277)
        '
        'label5
        '
        Me.label5.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label5.Location = New System.Drawing.Point(5, 105)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(159, 29)
        Me.label5.Text = "DI Value(HEX)"
        '
        'btnClearDILatch
        '
        Me.btnClearDILatch.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnClearDILatch.Location = New System.Drawing.Point(151, 224)
        Me.btnClearDILatch.Name = "btnClearDILatch"
        Me.btnClearDILatch.Size = New System.Drawing.Size(147, 38)
        Me.btnClearDILatch.TabIndex = 21
        Me.btnClearDILatch.Text = "Clear DI latch"
        '
        'label10
        '
        Me.label10.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label10.Location = New System.Drawing.Point(5, 2)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(68, 28)
        Me.label10.Text = "Step 2:"
        '
        'label9
        '
        Me.label9.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.label9.Location = New System.Drawing.Point(79, 2)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(188, 65)
        Me.label9.Text = "input your write channel and press button to read data"
        '
        'btnReadDI
        '
        Me.btnReadDI.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.btnReadDI.Location = New System.Drawing.Point(26, 224)
        Me.btnReadDI.Name = "btnReadDI"
        Me.btnReadDI.Size = New System.Drawing.Size(95, 38)
        Me.btnReadDI.TabIndex = 14
        Me.btnReadDI.Text = "Read DI"
        '
        'txtTotalChannel
        '
        Me.txtTotalChannel.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.txtTotalChannel.Location = New System.Drawing.Point(233, 68)
        Me.txtTotalChannel.Name = "txtTotalChannel"
        Me.txtTotalChannel.Size = New System.Drawing.Size(80, 29)
        Me.txtTotalChannel.TabIndex = 10
        Me.txtTotalChannel.Text = "4"
        '
        'label2
        '
        Me.label2.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular)
        Me.label2.Location = New System.Drawing.Point(3, 69)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(159, 29)
        Me.label2.Text = "Total DI Channels"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(632, 307)
        Me.Controls.Add(Me.panel1)
        Me.Controls.Add(Me.panel2)
        Me.Name = "Form1"
        Me.Text = "7k_DI_latch"
        Me.panel1.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents label11 As System.Windows.Forms.Label
    Private WithEvents label7 As System.Windows.Forms.Label
    Private WithEvents txtLowValue As System.Windows.Forms.TextBox
    Private WithEvents panel1 As System.Windows.Forms.Panel
    Private WithEvents label8 As System.Windows.Forms.Label
    Private WithEvents txtBaudRate As System.Windows.Forms.TextBox
    Private WithEvents txtAddress As System.Windows.Forms.TextBox
    Private WithEvents cmbComPort As System.Windows.Forms.ComboBox
    Private WithEvents label4 As System.Windows.Forms.Label
    Private WithEvents label3 As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents txtHighValue As System.Windows.Forms.TextBox
    Private WithEvents label6 As System.Windows.Forms.Label
    Private WithEvents txtReadDIValue As System.Windows.Forms.TextBox
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Private WithEvents label5 As System.Windows.Forms.Label
    Private WithEvents btnClearDILatch As System.Windows.Forms.Button
    Private WithEvents label10 As System.Windows.Forms.Label
    Private WithEvents label9 As System.Windows.Forms.Label
    Private WithEvents btnReadDI As System.Windows.Forms.Button
    Private WithEvents txtTotalChannel As System.Windows.Forms.TextBox
    Private WithEvents label2 As System.Windows.Forms.Label


End Class
