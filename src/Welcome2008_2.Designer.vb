Option Strict Off
Option Explicit On

Partial Class Welcome2008_2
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents btnbuy As System.Windows.Forms.Button
    Friend WithEvents btnContinueTrial As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabonline As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnActivate As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtlastname As System.Windows.Forms.TextBox
    Friend WithEvents txtemailaddress As System.Windows.Forms.TextBox
    Friend WithEvents txtfirstname As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtkey As System.Windows.Forms.TextBox
    Friend WithEvents taberror As System.Windows.Forms.TabPage
    Friend WithEvents txterror As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnsenderror As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtlastnameError As System.Windows.Forms.TextBox
    Friend WithEvents txtemailError As System.Windows.Forms.TextBox
    Friend WithEvents txtfirstnameError As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtproductcodeError As System.Windows.Forms.TextBox
    Friend WithEvents taboffline As System.Windows.Forms.TabPage
    Friend WithEvents tabalert As System.Windows.Forms.TabPage
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents dgalert As System.Windows.Forms.DataGrid
    Friend WithEvents lblcopyright As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents ProductLogo As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductname As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblexp As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnactivatemanual As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents txtOrderNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(Welcome2008_2))
        Me.btnbuy = New System.Windows.Forms.Button
        Me.btnContinueTrial = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabonline = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnActivate = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtlastname = New System.Windows.Forms.TextBox
        Me.txtemailaddress = New System.Windows.Forms.TextBox
        Me.txtfirstname = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtkey = New System.Windows.Forms.TextBox
        Me.taberror = New System.Windows.Forms.TabPage
        Me.txterror = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnsenderror = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtlastnameError = New System.Windows.Forms.TextBox
        Me.txtemailError = New System.Windows.Forms.TextBox
        Me.txtfirstnameError = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtproductcodeError = New System.Windows.Forms.TextBox
        Me.tabalert = New System.Windows.Forms.TabPage
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.dgalert = New System.Windows.Forms.DataGrid
        Me.taboffline = New System.Windows.Forms.TabPage
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnactivatemanual = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.txtOrderNumber = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel
        Me.lblcopyright = New System.Windows.Forms.Label
        Me.btnclose = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
        Me.ProductLogo = New System.Windows.Forms.PictureBox
        Me.lblProductname = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lblexp = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TabControl1.SuspendLayout()
        Me.tabonline.SuspendLayout()
        Me.taberror.SuspendLayout()
        Me.tabalert.SuspendLayout()
        CType(Me.dgalert, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.taboffline.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnbuy
        '
        Me.btnbuy.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.btnbuy.Location = New System.Drawing.Point(272, 155)
        Me.btnbuy.Name = "btnbuy"
        Me.btnbuy.Size = New System.Drawing.Size(112, 23)
        Me.btnbuy.TabIndex = 65
        Me.btnbuy.Text = "Buy"
        '
        'btnContinueTrial
        '
        Me.btnContinueTrial.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.btnContinueTrial.Location = New System.Drawing.Point(152, 155)
        Me.btnContinueTrial.Name = "btnContinueTrial"
        Me.btnContinueTrial.Size = New System.Drawing.Size(112, 23)
        Me.btnContinueTrial.TabIndex = 64
        Me.btnContinueTrial.Text = "Continue Trial"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabonline)
        Me.TabControl1.Controls.Add(Me.taberror)
        Me.TabControl1.Controls.Add(Me.tabalert)
        Me.TabControl1.Controls.Add(Me.taboffline)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 8.0!)
        Me.TabControl1.Location = New System.Drawing.Point(8, 195)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(520, 272)
        Me.TabControl1.TabIndex = 63
        '
        'tabonline
        '
        Me.tabonline.Controls.Add(Me.Label2)
        Me.tabonline.Controls.Add(Me.btnActivate)
        Me.tabonline.Controls.Add(Me.Label11)
        Me.tabonline.Controls.Add(Me.Label6)
        Me.tabonline.Controls.Add(Me.Label7)
        Me.tabonline.Controls.Add(Me.Label8)
        Me.tabonline.Controls.Add(Me.txtlastname)
        Me.tabonline.Controls.Add(Me.txtemailaddress)
        Me.tabonline.Controls.Add(Me.txtfirstname)
        Me.tabonline.Controls.Add(Me.Label9)
        Me.tabonline.Controls.Add(Me.txtkey)
        Me.tabonline.Location = New System.Drawing.Point(4, 22)
        Me.tabonline.Name = "tabonline"
        Me.tabonline.Size = New System.Drawing.Size(512, 246)
        Me.tabonline.TabIndex = 0
        Me.tabonline.Text = "Single Click Activation"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(48, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(432, 40)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "This requires Internet Connection. If Firewall at your end prevents you to connec" & _
        "t to our Server then please try ""Activate Using Order Number""."
        '
        'btnActivate
        '
        Me.btnActivate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnActivate.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivate.ForeColor = System.Drawing.Color.Black
        Me.btnActivate.Location = New System.Drawing.Point(352, 216)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(104, 23)
        Me.btnActivate.TabIndex = 61
        Me.btnActivate.Text = "Activate"
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.White
        Me.Label11.Location = New System.Drawing.Point(48, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(432, 32)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Enter required information below and press [Activate] button to auto-register via" & _
        " Internet."
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(48, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 23)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "First Name *"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(48, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 23)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "Last Name *"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(48, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 23)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = "Email *"
        '
        'txtlastname
        '
        Me.txtlastname.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlastname.ForeColor = System.Drawing.Color.Black
        Me.txtlastname.Location = New System.Drawing.Point(144, 136)
        Me.txtlastname.Name = "txtlastname"
        Me.txtlastname.Size = New System.Drawing.Size(312, 21)
        Me.txtlastname.TabIndex = 53
        Me.txtlastname.Text = ""
        '
        'txtemailaddress
        '
        Me.txtemailaddress.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemailaddress.ForeColor = System.Drawing.Color.Black
        Me.txtemailaddress.Location = New System.Drawing.Point(144, 160)
        Me.txtemailaddress.Name = "txtemailaddress"
        Me.txtemailaddress.Size = New System.Drawing.Size(312, 21)
        Me.txtemailaddress.TabIndex = 54
        Me.txtemailaddress.Text = ""
        '
        'txtfirstname
        '
        Me.txtfirstname.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfirstname.ForeColor = System.Drawing.Color.Black
        Me.txtfirstname.Location = New System.Drawing.Point(144, 112)
        Me.txtfirstname.Name = "txtfirstname"
        Me.txtfirstname.Size = New System.Drawing.Size(312, 21)
        Me.txtfirstname.TabIndex = 52
        Me.txtfirstname.Text = ""
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(48, 184)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 23)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Product Code *"
        '
        'txtkey
        '
        Me.txtkey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtkey.ForeColor = System.Drawing.Color.Black
        Me.txtkey.Location = New System.Drawing.Point(144, 184)
        Me.txtkey.Name = "txtkey"
        Me.txtkey.Size = New System.Drawing.Size(312, 21)
        Me.txtkey.TabIndex = 55
        Me.txtkey.Text = ""
        '
        'taberror
        '
        Me.taberror.Controls.Add(Me.txterror)
        Me.taberror.Controls.Add(Me.Label17)
        Me.taberror.Controls.Add(Me.btnsenderror)
        Me.taberror.Controls.Add(Me.Label13)
        Me.taberror.Controls.Add(Me.Label14)
        Me.taberror.Controls.Add(Me.Label15)
        Me.taberror.Controls.Add(Me.txtlastnameError)
        Me.taberror.Controls.Add(Me.txtemailError)
        Me.taberror.Controls.Add(Me.txtfirstnameError)
        Me.taberror.Controls.Add(Me.Label16)
        Me.taberror.Controls.Add(Me.txtproductcodeError)
        Me.taberror.Location = New System.Drawing.Point(4, 22)
        Me.taberror.Name = "taberror"
        Me.taberror.Size = New System.Drawing.Size(512, 246)
        Me.taberror.TabIndex = 2
        Me.taberror.Text = "Report Error"
        Me.taberror.Visible = False
        '
        'txterror
        '
        Me.txterror.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txterror.ForeColor = System.Drawing.Color.Black
        Me.txterror.Location = New System.Drawing.Point(160, 24)
        Me.txterror.Multiline = True
        Me.txterror.Name = "txterror"
        Me.txterror.Size = New System.Drawing.Size(288, 64)
        Me.txterror.TabIndex = 72
        Me.txterror.Text = ""
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(64, 24)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 23)
        Me.Label17.TabIndex = 71
        Me.Label17.Text = "Error*:"
        '
        'btnsenderror
        '
        Me.btnsenderror.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnsenderror.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsenderror.ForeColor = System.Drawing.Color.Black
        Me.btnsenderror.Location = New System.Drawing.Point(344, 192)
        Me.btnsenderror.Name = "btnsenderror"
        Me.btnsenderror.Size = New System.Drawing.Size(104, 23)
        Me.btnsenderror.TabIndex = 70
        Me.btnsenderror.Text = "Send Error"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(64, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(80, 23)
        Me.Label13.TabIndex = 66
        Me.Label13.Text = "First Name: "
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(64, 120)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(80, 23)
        Me.Label14.TabIndex = 67
        Me.Label14.Text = "Last Name: "
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(64, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(48, 23)
        Me.Label15.TabIndex = 68
        Me.Label15.Text = "Email: "
        '
        'txtlastnameError
        '
        Me.txtlastnameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtlastnameError.ForeColor = System.Drawing.Color.Black
        Me.txtlastnameError.Location = New System.Drawing.Point(160, 120)
        Me.txtlastnameError.Name = "txtlastnameError"
        Me.txtlastnameError.Size = New System.Drawing.Size(288, 21)
        Me.txtlastnameError.TabIndex = 63
        Me.txtlastnameError.Text = ""
        '
        'txtemailError
        '
        Me.txtemailError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtemailError.ForeColor = System.Drawing.Color.Black
        Me.txtemailError.Location = New System.Drawing.Point(160, 144)
        Me.txtemailError.Name = "txtemailError"
        Me.txtemailError.Size = New System.Drawing.Size(288, 21)
        Me.txtemailError.TabIndex = 64
        Me.txtemailError.Text = ""
        '
        'txtfirstnameError
        '
        Me.txtfirstnameError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtfirstnameError.ForeColor = System.Drawing.Color.Black
        Me.txtfirstnameError.Location = New System.Drawing.Point(160, 96)
        Me.txtfirstnameError.Name = "txtfirstnameError"
        Me.txtfirstnameError.Size = New System.Drawing.Size(288, 21)
        Me.txtfirstnameError.TabIndex = 62
        Me.txtfirstnameError.Text = ""
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(64, 168)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 23)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Order Number: "
        '
        'txtproductcodeError
        '
        Me.txtproductcodeError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtproductcodeError.ForeColor = System.Drawing.Color.Black
        Me.txtproductcodeError.Location = New System.Drawing.Point(160, 168)
        Me.txtproductcodeError.Name = "txtproductcodeError"
        Me.txtproductcodeError.Size = New System.Drawing.Size(288, 21)
        Me.txtproductcodeError.TabIndex = 65
        Me.txtproductcodeError.Text = ""
        '
        'tabalert
        '
        Me.tabalert.Controls.Add(Me.Label20)
        Me.tabalert.Controls.Add(Me.Label19)
        Me.tabalert.Controls.Add(Me.dgalert)
        Me.tabalert.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabalert.Location = New System.Drawing.Point(4, 22)
        Me.tabalert.Name = "tabalert"
        Me.tabalert.Size = New System.Drawing.Size(512, 246)
        Me.tabalert.TabIndex = 4
        Me.tabalert.Text = "Alerts and News"
        Me.tabalert.Visible = False
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(8, 184)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(280, 24)
        Me.Label20.TabIndex = 63
        Me.Label20.Text = "Click the message row to review alert details."
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(8, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(480, 40)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "Messages relating to product publisher, promotions, news, information and general" & _
        " communications surrounding product."
        '
        'dgalert
        '
        Me.dgalert.DataMember = ""
        Me.dgalert.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgalert.Location = New System.Drawing.Point(8, 8)
        Me.dgalert.Name = "dgalert"
        Me.dgalert.PreferredColumnWidth = 100
        Me.dgalert.Size = New System.Drawing.Size(488, 128)
        Me.dgalert.TabIndex = 1
        '
        'taboffline
        '
        Me.taboffline.Controls.Add(Me.Label21)
        Me.taboffline.Controls.Add(Me.Label4)
        Me.taboffline.Controls.Add(Me.Label12)
        Me.taboffline.Controls.Add(Me.Label18)
        Me.taboffline.Controls.Add(Me.TextBox1)
        Me.taboffline.Controls.Add(Me.TextBox2)
        Me.taboffline.Controls.Add(Me.TextBox3)
        Me.taboffline.Controls.Add(Me.Label5)
        Me.taboffline.Controls.Add(Me.btnactivatemanual)
        Me.taboffline.Controls.Add(Me.Label10)
        Me.taboffline.Controls.Add(Me.txtLicenseKey)
        Me.taboffline.Controls.Add(Me.txtOrderNumber)
        Me.taboffline.Controls.Add(Me.Label1)
        Me.taboffline.Controls.Add(Me.Button1)
        Me.taboffline.Controls.Add(Me.LinkLabel2)
        Me.taboffline.Location = New System.Drawing.Point(4, 22)
        Me.taboffline.Name = "taboffline"
        Me.taboffline.Size = New System.Drawing.Size(512, 246)
        Me.taboffline.TabIndex = 1
        Me.taboffline.Text = "Activate Using Order Number"
        Me.taboffline.Visible = False
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(128, 184)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 16)
        Me.Label21.TabIndex = 90
        Me.Label21.Text = "Forgot your order number? check email or"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(32, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 23)
        Me.Label4.TabIndex = 87
        Me.Label4.Text = "First Name *"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(32, 112)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(80, 23)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Last Name *"
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(32, 136)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 23)
        Me.Label18.TabIndex = 89
        Me.Label18.Text = "Email *"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Black
        Me.TextBox1.Location = New System.Drawing.Point(128, 112)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(336, 21)
        Me.TextBox1.TabIndex = 85
        Me.TextBox1.Text = ""
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(128, 136)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(336, 21)
        Me.TextBox2.TabIndex = 86
        Me.TextBox2.Text = ""
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.Color.Black
        Me.TextBox3.Location = New System.Drawing.Point(128, 88)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(336, 21)
        Me.TextBox3.TabIndex = 84
        Me.TextBox3.Text = ""
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DimGray
        Me.Label5.Location = New System.Drawing.Point(32, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(432, 56)
        Me.Label5.TabIndex = 83
        Me.Label5.Text = "This requires Internet Connection. When you click Validate button, An Internet Br" & _
        "owser will be opened and your Activation key will be shown instantly. You will th" & _
        "en copy and paste that key into field(""Activation key"") below and hit Activate bu" & _
        "tton."
        '
        'btnactivatemanual
        '
        Me.btnactivatemanual.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnactivatemanual.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnactivatemanual.ForeColor = System.Drawing.Color.Black
        Me.btnactivatemanual.Location = New System.Drawing.Point(368, 200)
        Me.btnactivatemanual.Name = "btnactivatemanual"
        Me.btnactivatemanual.Size = New System.Drawing.Size(96, 23)
        Me.btnactivatemanual.TabIndex = 82
        Me.btnactivatemanual.Text = "Activate"
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(32, 200)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(96, 23)
        Me.Label10.TabIndex = 81
        Me.Label10.Text = "Activation key *"
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLicenseKey.ForeColor = System.Drawing.Color.Black
        Me.txtLicenseKey.Location = New System.Drawing.Point(128, 200)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(232, 21)
        Me.txtLicenseKey.TabIndex = 80
        Me.txtLicenseKey.Text = ""
        '
        'txtOrderNumber
        '
        Me.txtOrderNumber.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNumber.Location = New System.Drawing.Point(128, 160)
        Me.txtOrderNumber.Name = "txtOrderNumber"
        Me.txtOrderNumber.Size = New System.Drawing.Size(232, 21)
        Me.txtOrderNumber.TabIndex = 75
        Me.txtOrderNumber.Text = ""
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(32, 160)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 23)
        Me.Label1.TabIndex = 76
        Me.Label1.Text = "Order Number *"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(368, 160)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(96, 23)
        Me.Button1.TabIndex = 78
        Me.Button1.Text = "Validate"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(376, 184)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(72, 23)
        Me.LinkLabel2.TabIndex = 77
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Get online."
        '
        'lblcopyright
        '
        Me.lblcopyright.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcopyright.ForeColor = System.Drawing.Color.Gray
        Me.lblcopyright.Location = New System.Drawing.Point(40, 584)
        Me.lblcopyright.Name = "lblcopyright"
        Me.lblcopyright.Size = New System.Drawing.Size(472, 32)
        Me.lblcopyright.TabIndex = 71
        Me.lblcopyright.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnclose
        '
        Me.btnclose.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(224, 619)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.TabIndex = 72
        Me.btnclose.Text = "Close"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(8, 499)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(512, 72)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Warning: This computer program is protected by copyright law and international tr" & _
        "eaties. Unauthorized reproduction or distribution of this program, or any portio" & _
        "n of it, may result in severe civil and criminal penalties, and will be prosecute" & _
        "d to the maximum extent possible under the law."
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Font = New System.Drawing.Font("Verdana", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(8, 475)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(272, 23)
        Me.LinkLabel1.TabIndex = 69
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "View the End-User License Agreement"
        '
        'ProductLogo
        '
        Me.ProductLogo.Location = New System.Drawing.Point(224, 11)
        Me.ProductLogo.Name = "ProductLogo"
        Me.ProductLogo.Size = New System.Drawing.Size(96, 88)
        Me.ProductLogo.TabIndex = 68
        Me.ProductLogo.TabStop = False
        '
        'lblProductname
        '
        Me.lblProductname.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductname.Location = New System.Drawing.Point(160, 107)
        Me.lblProductname.Name = "lblProductname"
        Me.lblProductname.Size = New System.Drawing.Size(216, 16)
        Me.lblProductname.TabIndex = 67
        Me.lblProductname.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'lblexp
        '
        Me.lblexp.BackColor = System.Drawing.Color.Red
        Me.lblexp.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblexp.ForeColor = System.Drawing.Color.White
        Me.lblexp.Location = New System.Drawing.Point(152, 123)
        Me.lblexp.Name = "lblexp"
        Me.lblexp.Size = New System.Drawing.Size(232, 23)
        Me.lblexp.TabIndex = 66
        Me.lblexp.Text = "8 Days Left"
        Me.lblexp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(368, 640)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 32)
        Me.PictureBox1.TabIndex = 74
        Me.PictureBox1.TabStop = False
        '
        'Welcome2008_2
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(536, 677)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnContinueTrial)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.lblcopyright)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.ProductLogo)
        Me.Controls.Add(Me.lblProductname)
        Me.Controls.Add(Me.lblexp)
        Me.Controls.Add(Me.btnbuy)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Welcome2008_2"
        Me.Text = "PDFSplitter and Merger 3.0 Welcome"
        Me.TabControl1.ResumeLayout(False)
        Me.tabonline.ResumeLayout(False)
        Me.taberror.ResumeLayout(False)
        Me.tabalert.ResumeLayout(False)
        CType(Me.dgalert, System.ComponentModel.ISupportInitialize).EndInit()
        Me.taboffline.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
