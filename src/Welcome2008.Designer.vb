Partial Class Welcome2008
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ProductLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductname As System.Windows.Forms.Label
    Friend WithEvents lblexp As System.Windows.Forms.Label
    Friend WithEvents btnbuy As System.Windows.Forms.Button
    Friend WithEvents btnContinueTrial As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents lblcopyright As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents txtOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnactivatemanual As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Welcome2008))
        Me.ProductLogo = New System.Windows.Forms.PictureBox
        Me.lblProductname = New System.Windows.Forms.Label
        Me.lblexp = New System.Windows.Forms.Label
        Me.btnbuy = New System.Windows.Forms.Button
        Me.btnContinueTrial = New System.Windows.Forms.Button
        Me.btnclose = New System.Windows.Forms.Button
        Me.lblcopyright = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.txtOrderNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.btnActivate = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnactivatemanual = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.ProductLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProductLogo
        '
        Me.ProductLogo.Location = New System.Drawing.Point(192, 8)
        Me.ProductLogo.Name = "ProductLogo"
        Me.ProductLogo.Size = New System.Drawing.Size(96, 88)
        Me.ProductLogo.TabIndex = 13
        Me.ProductLogo.TabStop = False
        '
        'lblProductname
        '
        Me.lblProductname.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductname.Location = New System.Drawing.Point(128, 104)
        Me.lblProductname.Name = "lblProductname"
        Me.lblProductname.Size = New System.Drawing.Size(216, 16)
        Me.lblProductname.TabIndex = 12
        Me.lblProductname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblexp
        '
        Me.lblexp.BackColor = System.Drawing.Color.Red
        Me.lblexp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexp.ForeColor = System.Drawing.Color.White
        Me.lblexp.Location = New System.Drawing.Point(120, 120)
        Me.lblexp.Name = "lblexp"
        Me.lblexp.Size = New System.Drawing.Size(232, 23)
        Me.lblexp.TabIndex = 11
        Me.lblexp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnbuy
        '
        Me.btnbuy.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnbuy.Location = New System.Drawing.Point(240, 152)
        Me.btnbuy.Name = "btnbuy"
        Me.btnbuy.Size = New System.Drawing.Size(112, 23)
        Me.btnbuy.TabIndex = 10
        Me.btnbuy.Text = "Buy"
        '
        'btnContinueTrial
        '
        Me.btnContinueTrial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnContinueTrial.Location = New System.Drawing.Point(120, 152)
        Me.btnContinueTrial.Name = "btnContinueTrial"
        Me.btnContinueTrial.Size = New System.Drawing.Size(112, 23)
        Me.btnContinueTrial.TabIndex = 9
        Me.btnContinueTrial.Text = "Continue Trial"
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(208, 504)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 66
        Me.btnclose.Text = "Close"
        '
        'lblcopyright
        '
        Me.lblcopyright.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcopyright.ForeColor = System.Drawing.Color.Gray
        Me.lblcopyright.Location = New System.Drawing.Point(72, 464)
        Me.lblcopyright.Name = "lblcopyright"
        Me.lblcopyright.Size = New System.Drawing.Size(296, 32)
        Me.lblcopyright.TabIndex = 65
        Me.lblcopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(40, 384)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(368, 72)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(104, 360)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(232, 23)
        Me.LinkLabel1.TabIndex = 63
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "View the End-User License Agreement"
        '
        'txtOrderNumber
        '
        Me.txtOrderNumber.Location = New System.Drawing.Point(104, 24)
        Me.txtOrderNumber.Name = "txtOrderNumber"
        Me.txtOrderNumber.Size = New System.Drawing.Size(232, 20)
        Me.txtOrderNumber.TabIndex = 67
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 23)
        Me.Label1.TabIndex = 68
        Me.Label1.Text = "Order Number"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(104, 48)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(160, 23)
        Me.LinkLabel2.TabIndex = 69
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Where is my order number?"
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(344, 24)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(96, 23)
        Me.btnActivate.TabIndex = 70
        Me.btnActivate.Text = "Validate"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(424, 32)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Enter Order Number and click Validate button(Internet Connection Required), you w" & _
            "ill instantly receive Activation key in Internet Browser."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnactivatemanual)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtLicenseKey)
        Me.GroupBox1.Controls.Add(Me.txtOrderNumber)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnActivate)
        Me.GroupBox1.Controls.Add(Me.LinkLabel2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(8, 184)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 168)
        Me.GroupBox1.TabIndex = 72
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Validate Purchased Copy of Your Product "
        '
        'btnactivatemanual
        '
        Me.btnactivatemanual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnactivatemanual.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnactivatemanual.ForeColor = System.Drawing.Color.Black
        Me.btnactivatemanual.Location = New System.Drawing.Point(344, 128)
        Me.btnactivatemanual.Name = "btnactivatemanual"
        Me.btnactivatemanual.Size = New System.Drawing.Size(96, 23)
        Me.btnactivatemanual.TabIndex = 74
        Me.btnactivatemanual.Text = "Activate"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(8, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 23)
        Me.Label10.TabIndex = 73
        Me.Label10.Text = "Activation key"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseKey.ForeColor = System.Drawing.Color.Black
        Me.txtLicenseKey.Location = New System.Drawing.Point(104, 128)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(232, 21)
        Me.txtLicenseKey.TabIndex = 72
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(312, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 50)
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'Welcome2008
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(480, 533)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.lblcopyright)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ProductLogo)
        Me.Controls.Add(Me.lblProductname)
        Me.Controls.Add(Me.lblexp)
        Me.Controls.Add(Me.btnbuy)
        Me.Controls.Add(Me.btnContinueTrial)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Welcome2008"
        Me.Text = "Welcome"
        CType(Me.ProductLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
