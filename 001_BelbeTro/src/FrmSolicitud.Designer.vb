<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSolicitud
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSolicitud))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbID = New System.Windows.Forms.TextBox()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.tbPhone = New System.Windows.Forms.TextBox()
        Me.tbEmail = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.btClean = New System.Windows.Forms.Button()
        Me.btRequest = New System.Windows.Forms.Button()
        Me.rbID = New System.Windows.Forms.RadioButton()
        Me.rbName = New System.Windows.Forms.RadioButton()
        Me.rbPhone = New System.Windows.Forms.RadioButton()
        Me.rbEmail = New System.Windows.Forms.RadioButton()
        Me.TmrSolOfertas = New System.Windows.Forms.Timer(Me.components)
        Me.lblError = New System.Windows.Forms.Label()
        Me.pKeyboard = New System.Windows.Forms.Panel()
        Me.pFinal = New System.Windows.Forms.Panel()
        Me.lblThanks = New System.Windows.Forms.Label()
        Me.pQuest = New System.Windows.Forms.Panel()
        Me.lblQuest = New System.Windows.Forms.Label()
        Me.btSi = New System.Windows.Forms.Button()
        Me.btNo = New System.Windows.Forms.Button()
        Me.lblAct = New System.Windows.Forms.Label()
        Me.pKeyboard.SuspendLayout()
        Me.pFinal.SuspendLayout()
        Me.pQuest.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(780, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Solicitud de tarjeta:"
        '
        'tbID
        '
        Me.tbID.BackColor = System.Drawing.SystemColors.Window
        Me.tbID.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbID.Location = New System.Drawing.Point(115, 135)
        Me.tbID.Name = "tbID"
        Me.tbID.Size = New System.Drawing.Size(504, 38)
        Me.tbID.TabIndex = 1
        Me.tbID.Text = "8-888-888"
        '
        'tbName
        '
        Me.tbName.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbName.Location = New System.Drawing.Point(115, 212)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(504, 38)
        Me.tbName.TabIndex = 2
        Me.tbName.Text = "QWERTYUIOP POIUYTREWQ"
        '
        'tbPhone
        '
        Me.tbPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbPhone.Location = New System.Drawing.Point(115, 289)
        Me.tbPhone.Name = "tbPhone"
        Me.tbPhone.Size = New System.Drawing.Size(504, 38)
        Me.tbPhone.TabIndex = 3
        Me.tbPhone.Text = "555-0100"
        '
        'tbEmail
        '
        Me.tbEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbEmail.Location = New System.Drawing.Point(115, 366)
        Me.tbEmail.Name = "tbEmail"
        Me.tbEmail.Size = New System.Drawing.Size(504, 38)
        Me.tbEmail.TabIndex = 4
        Me.tbEmail.Text = "USUARIO@DOMINIO.COM"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Gray
        Me.Label2.Location = New System.Drawing.Point(119, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(239, 29)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Cédula o pasaporte:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Gray
        Me.Label3.Location = New System.Drawing.Point(119, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(224, 29)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Nombre completo:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Gray
        Me.Label4.Location = New System.Drawing.Point(119, 257)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(225, 29)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Teléfono o celular:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Trebuchet MS", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Gray
        Me.Label5.Location = New System.Drawing.Point(119, 334)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(225, 29)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Correo electrónico"
        '
        'Button12
        '
        Me.Button12.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(698, 245)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(70, 60)
        Me.Button12.TabIndex = 72
        Me.Button12.Text = "M"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button33.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button33.Location = New System.Drawing.Point(598, 245)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(70, 60)
        Me.Button33.TabIndex = 71
        Me.Button33.Text = "N"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button34.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button34.Location = New System.Drawing.Point(498, 245)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(70, 60)
        Me.Button34.TabIndex = 70
        Me.Button34.Text = "B"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button35.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button35.Location = New System.Drawing.Point(398, 245)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(70, 60)
        Me.Button35.TabIndex = 69
        Me.Button35.Text = "V"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button36.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button36.Location = New System.Drawing.Point(298, 245)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(70, 60)
        Me.Button36.TabIndex = 68
        Me.Button36.Text = "C"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button37.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button37.Location = New System.Drawing.Point(198, 245)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(70, 60)
        Me.Button37.TabIndex = 67
        Me.Button37.Text = "X"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button38.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button38.Location = New System.Drawing.Point(98, 245)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(70, 60)
        Me.Button38.TabIndex = 66
        Me.Button38.Text = "Z"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button23.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button23.Location = New System.Drawing.Point(931, 168)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(70, 60)
        Me.Button23.TabIndex = 65
        Me.Button23.Text = "Ñ"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button24.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button24.Location = New System.Drawing.Point(834, 168)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(70, 60)
        Me.Button24.TabIndex = 64
        Me.Button24.Text = "L"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button25.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button25.Location = New System.Drawing.Point(737, 168)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(70, 60)
        Me.Button25.TabIndex = 63
        Me.Button25.Text = "K"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button26.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button26.Location = New System.Drawing.Point(640, 168)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(70, 60)
        Me.Button26.TabIndex = 62
        Me.Button26.Text = "J"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button27.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button27.Location = New System.Drawing.Point(543, 168)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(70, 60)
        Me.Button27.TabIndex = 61
        Me.Button27.Text = "H"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button28.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button28.Location = New System.Drawing.Point(446, 168)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(70, 60)
        Me.Button28.TabIndex = 60
        Me.Button28.Text = "G"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button29.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button29.Location = New System.Drawing.Point(349, 168)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(70, 60)
        Me.Button29.TabIndex = 59
        Me.Button29.Text = "F"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button30.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button30.Location = New System.Drawing.Point(252, 168)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(70, 60)
        Me.Button30.TabIndex = 58
        Me.Button30.Text = "D"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button31.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button31.Location = New System.Drawing.Point(155, 168)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(70, 60)
        Me.Button31.TabIndex = 57
        Me.Button31.Text = "S"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button32.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button32.Location = New System.Drawing.Point(58, 168)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(70, 60)
        Me.Button32.TabIndex = 56
        Me.Button32.Text = "A"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(896, 91)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(70, 60)
        Me.Button13.TabIndex = 55
        Me.Button13.Text = "P"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(800, 91)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(70, 60)
        Me.Button14.TabIndex = 54
        Me.Button14.Text = "O"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(704, 91)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(70, 60)
        Me.Button15.TabIndex = 53
        Me.Button15.Text = "I"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(608, 91)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(70, 60)
        Me.Button16.TabIndex = 52
        Me.Button16.Text = "U"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(512, 91)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(70, 60)
        Me.Button17.TabIndex = 51
        Me.Button17.Text = "Y"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button18.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button18.Location = New System.Drawing.Point(416, 91)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(70, 60)
        Me.Button18.TabIndex = 50
        Me.Button18.Text = "T"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button19.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button19.Location = New System.Drawing.Point(320, 91)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(70, 60)
        Me.Button19.TabIndex = 49
        Me.Button19.Text = "R"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button20.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button20.Location = New System.Drawing.Point(224, 91)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(70, 60)
        Me.Button20.TabIndex = 48
        Me.Button20.Text = "E"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button21.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button21.Location = New System.Drawing.Point(128, 91)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(70, 60)
        Me.Button21.TabIndex = 47
        Me.Button21.Text = "W"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button22.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button22.Location = New System.Drawing.Point(32, 91)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(70, 60)
        Me.Button22.TabIndex = 46
        Me.Button22.Text = "Q"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(140, 324)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(602, 60)
        Me.Button1.TabIndex = 73
        Me.Button1.Text = "ESPACIO"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(849, 13)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(70, 60)
        Me.Button2.TabIndex = 83
        Me.Button2.Text = "0"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(755, 13)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(70, 60)
        Me.Button3.TabIndex = 82
        Me.Button3.Text = "9"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(661, 13)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(70, 60)
        Me.Button4.TabIndex = 81
        Me.Button4.Text = "8"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(567, 13)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(70, 60)
        Me.Button5.TabIndex = 80
        Me.Button5.Text = "7"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(473, 13)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(70, 60)
        Me.Button6.TabIndex = 79
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(379, 13)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(70, 60)
        Me.Button7.TabIndex = 78
        Me.Button7.Text = "5"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(285, 13)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(70, 60)
        Me.Button8.TabIndex = 77
        Me.Button8.Text = "4"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(191, 13)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(70, 60)
        Me.Button9.TabIndex = 76
        Me.Button9.Text = "3"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(97, 13)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(70, 60)
        Me.Button10.TabIndex = 75
        Me.Button10.Text = "2"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(3, 13)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(70, 60)
        Me.Button11.TabIndex = 74
        Me.Button11.Text = "1"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button39.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button39.Location = New System.Drawing.Point(907, 324)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(70, 60)
        Me.Button39.TabIndex = 84
        Me.Button39.Text = "@"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button40.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button40.Location = New System.Drawing.Point(795, 245)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(70, 60)
        Me.Button40.TabIndex = 85
        Me.Button40.Text = "."
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button41.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button41.Location = New System.Drawing.Point(765, 324)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(124, 60)
        Me.Button41.TabIndex = 86
        Me.Button41.Text = ".COM"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button42.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button42.Location = New System.Drawing.Point(885, 245)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(70, 60)
        Me.Button42.TabIndex = 87
        Me.Button42.Text = "-"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button43.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button43.Location = New System.Drawing.Point(976, 245)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(70, 60)
        Me.Button43.TabIndex = 88
        Me.Button43.Text = "_"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button44.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button44.Location = New System.Drawing.Point(943, 13)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(118, 60)
        Me.Button44.TabIndex = 89
        Me.Button44.Text = "BORRAR"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'btClean
        '
        Me.btClean.BackColor = System.Drawing.Color.White
        Me.btClean.BackgroundImage = CType(resources.GetObject("btClean.BackgroundImage"), System.Drawing.Image)
        Me.btClean.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btClean.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btClean.Location = New System.Drawing.Point(115, 463)
        Me.btClean.Name = "btClean"
        Me.btClean.Size = New System.Drawing.Size(182, 65)
        Me.btClean.TabIndex = 90
        Me.btClean.UseVisualStyleBackColor = False
        '
        'btRequest
        '
        Me.btRequest.BackColor = System.Drawing.Color.White
        Me.btRequest.BackgroundImage = CType(resources.GetObject("btRequest.BackgroundImage"), System.Drawing.Image)
        Me.btRequest.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btRequest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btRequest.Location = New System.Drawing.Point(437, 463)
        Me.btRequest.Name = "btRequest"
        Me.btRequest.Size = New System.Drawing.Size(182, 65)
        Me.btRequest.TabIndex = 91
        Me.btRequest.UseVisualStyleBackColor = False
        '
        'rbID
        '
        Me.rbID.AutoSize = True
        Me.rbID.Checked = True
        Me.rbID.Location = New System.Drawing.Point(365, 112)
        Me.rbID.Name = "rbID"
        Me.rbID.Size = New System.Drawing.Size(90, 17)
        Me.rbID.TabIndex = 92
        Me.rbID.TabStop = True
        Me.rbID.Text = "RadioButton1"
        Me.rbID.UseVisualStyleBackColor = True
        Me.rbID.Visible = False
        '
        'rbName
        '
        Me.rbName.AutoSize = True
        Me.rbName.Location = New System.Drawing.Point(365, 187)
        Me.rbName.Name = "rbName"
        Me.rbName.Size = New System.Drawing.Size(90, 17)
        Me.rbName.TabIndex = 93
        Me.rbName.Text = "RadioButton2"
        Me.rbName.UseVisualStyleBackColor = True
        Me.rbName.Visible = False
        '
        'rbPhone
        '
        Me.rbPhone.AutoSize = True
        Me.rbPhone.Location = New System.Drawing.Point(365, 264)
        Me.rbPhone.Name = "rbPhone"
        Me.rbPhone.Size = New System.Drawing.Size(90, 17)
        Me.rbPhone.TabIndex = 94
        Me.rbPhone.Text = "RadioButton3"
        Me.rbPhone.UseVisualStyleBackColor = True
        Me.rbPhone.Visible = False
        '
        'rbEmail
        '
        Me.rbEmail.AutoSize = True
        Me.rbEmail.Location = New System.Drawing.Point(365, 343)
        Me.rbEmail.Name = "rbEmail"
        Me.rbEmail.Size = New System.Drawing.Size(90, 17)
        Me.rbEmail.TabIndex = 95
        Me.rbEmail.Text = "RadioButton4"
        Me.rbEmail.UseVisualStyleBackColor = True
        Me.rbEmail.Visible = False
        '
        'TmrSolOfertas
        '
        Me.TmrSolOfertas.Enabled = True
        Me.TmrSolOfertas.Interval = 60000
        '
        'lblError
        '
        Me.lblError.AutoSize = True
        Me.lblError.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblError.ForeColor = System.Drawing.Color.Red
        Me.lblError.Location = New System.Drawing.Point(160, 40)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(365, 40)
        Me.lblError.TabIndex = 96
        Me.lblError.Text = "CAMPOS OBLIGATORIOS"
        Me.lblError.Visible = False
        '
        'pKeyboard
        '
        Me.pKeyboard.Controls.Add(Me.Button11)
        Me.pKeyboard.Controls.Add(Me.Button22)
        Me.pKeyboard.Controls.Add(Me.Button21)
        Me.pKeyboard.Controls.Add(Me.Button20)
        Me.pKeyboard.Controls.Add(Me.Button19)
        Me.pKeyboard.Controls.Add(Me.Button18)
        Me.pKeyboard.Controls.Add(Me.Button17)
        Me.pKeyboard.Controls.Add(Me.Button44)
        Me.pKeyboard.Controls.Add(Me.Button16)
        Me.pKeyboard.Controls.Add(Me.Button43)
        Me.pKeyboard.Controls.Add(Me.Button15)
        Me.pKeyboard.Controls.Add(Me.Button42)
        Me.pKeyboard.Controls.Add(Me.Button14)
        Me.pKeyboard.Controls.Add(Me.Button41)
        Me.pKeyboard.Controls.Add(Me.Button13)
        Me.pKeyboard.Controls.Add(Me.Button40)
        Me.pKeyboard.Controls.Add(Me.Button32)
        Me.pKeyboard.Controls.Add(Me.Button39)
        Me.pKeyboard.Controls.Add(Me.Button31)
        Me.pKeyboard.Controls.Add(Me.Button2)
        Me.pKeyboard.Controls.Add(Me.Button30)
        Me.pKeyboard.Controls.Add(Me.Button3)
        Me.pKeyboard.Controls.Add(Me.Button29)
        Me.pKeyboard.Controls.Add(Me.Button4)
        Me.pKeyboard.Controls.Add(Me.Button28)
        Me.pKeyboard.Controls.Add(Me.Button5)
        Me.pKeyboard.Controls.Add(Me.Button27)
        Me.pKeyboard.Controls.Add(Me.Button6)
        Me.pKeyboard.Controls.Add(Me.Button26)
        Me.pKeyboard.Controls.Add(Me.Button7)
        Me.pKeyboard.Controls.Add(Me.Button25)
        Me.pKeyboard.Controls.Add(Me.Button8)
        Me.pKeyboard.Controls.Add(Me.Button24)
        Me.pKeyboard.Controls.Add(Me.Button9)
        Me.pKeyboard.Controls.Add(Me.Button23)
        Me.pKeyboard.Controls.Add(Me.Button10)
        Me.pKeyboard.Controls.Add(Me.Button38)
        Me.pKeyboard.Controls.Add(Me.Button37)
        Me.pKeyboard.Controls.Add(Me.Button1)
        Me.pKeyboard.Controls.Add(Me.Button36)
        Me.pKeyboard.Controls.Add(Me.Button12)
        Me.pKeyboard.Controls.Add(Me.Button35)
        Me.pKeyboard.Controls.Add(Me.Button33)
        Me.pKeyboard.Controls.Add(Me.Button34)
        Me.pKeyboard.Location = New System.Drawing.Point(625, 83)
        Me.pKeyboard.Name = "pKeyboard"
        Me.pKeyboard.Size = New System.Drawing.Size(1067, 399)
        Me.pKeyboard.TabIndex = 97
        '
        'pFinal
        '
        Me.pFinal.Controls.Add(Me.lblThanks)
        Me.pFinal.Location = New System.Drawing.Point(628, 504)
        Me.pFinal.Name = "pFinal"
        Me.pFinal.Size = New System.Drawing.Size(638, 249)
        Me.pFinal.TabIndex = 99
        Me.pFinal.Visible = False
        '
        'lblThanks
        '
        Me.lblThanks.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanks.Location = New System.Drawing.Point(25, 17)
        Me.lblThanks.Name = "lblThanks"
        Me.lblThanks.Size = New System.Drawing.Size(592, 247)
        Me.lblThanks.TabIndex = 3
        Me.lblThanks.Text = "Gracias por su solicitud, Un representante de servicio al cliente se pondrá en co" &
    "ntacto con usted pronto..."
        Me.lblThanks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pQuest
        '
        Me.pQuest.Controls.Add(Me.lblQuest)
        Me.pQuest.Controls.Add(Me.btSi)
        Me.pQuest.Controls.Add(Me.btNo)
        Me.pQuest.Location = New System.Drawing.Point(545, 71)
        Me.pQuest.Name = "pQuest"
        Me.pQuest.Size = New System.Drawing.Size(717, 256)
        Me.pQuest.TabIndex = 98
        Me.pQuest.Visible = False
        '
        'lblQuest
        '
        Me.lblQuest.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuest.Location = New System.Drawing.Point(12, 34)
        Me.lblQuest.Name = "lblQuest"
        Me.lblQuest.Size = New System.Drawing.Size(684, 88)
        Me.lblQuest.TabIndex = 2
        Me.lblQuest.Text = "Usted ya tiene una Tarjeta Zalnolix, ¿Desea ver su estado de cuenta?"
        Me.lblQuest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btSi
        '
        Me.btSi.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSi.Location = New System.Drawing.Point(487, 175)
        Me.btSi.Name = "btSi"
        Me.btSi.Size = New System.Drawing.Size(136, 52)
        Me.btSi.TabIndex = 1
        Me.btSi.Text = "SI"
        Me.btSi.UseVisualStyleBackColor = True
        '
        'btNo
        '
        Me.btNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btNo.Location = New System.Drawing.Point(96, 175)
        Me.btNo.Name = "btNo"
        Me.btNo.Size = New System.Drawing.Size(136, 52)
        Me.btNo.TabIndex = 0
        Me.btNo.Text = "NO"
        Me.btNo.UseVisualStyleBackColor = True
        '
        'lblAct
        '
        Me.lblAct.AutoSize = True
        Me.lblAct.Font = New System.Drawing.Font("Trebuchet MS", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAct.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblAct.Location = New System.Drawing.Point(128, 412)
        Me.lblAct.Name = "lblAct"
        Me.lblAct.Size = New System.Drawing.Size(475, 40)
        Me.lblAct.TabIndex = 100
        Me.lblAct.Text = "Verifique y actualice sus datos"
        Me.lblAct.Visible = False
        '
        'FrmSolicitud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1797, 589)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAct)
        Me.Controls.Add(Me.pFinal)
        Me.Controls.Add(Me.pQuest)
        Me.Controls.Add(Me.lblError)
        Me.Controls.Add(Me.rbEmail)
        Me.Controls.Add(Me.rbPhone)
        Me.Controls.Add(Me.rbName)
        Me.Controls.Add(Me.rbID)
        Me.Controls.Add(Me.btRequest)
        Me.Controls.Add(Me.btClean)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.tbEmail)
        Me.Controls.Add(Me.tbPhone)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.tbID)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.pKeyboard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmSolicitud"
        Me.Text = "FrmSolicitud"
        Me.pKeyboard.ResumeLayout(False)
        Me.pFinal.ResumeLayout(False)
        Me.pQuest.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents tbID As TextBox
    Friend WithEvents tbName As TextBox
    Friend WithEvents tbPhone As TextBox
    Friend WithEvents tbEmail As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Button33 As Button
    Friend WithEvents Button34 As Button
    Friend WithEvents Button35 As Button
    Friend WithEvents Button36 As Button
    Friend WithEvents Button37 As Button
    Friend WithEvents Button38 As Button
    Friend WithEvents Button23 As Button
    Friend WithEvents Button24 As Button
    Friend WithEvents Button25 As Button
    Friend WithEvents Button26 As Button
    Friend WithEvents Button27 As Button
    Friend WithEvents Button28 As Button
    Friend WithEvents Button29 As Button
    Friend WithEvents Button30 As Button
    Friend WithEvents Button31 As Button
    Friend WithEvents Button32 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button15 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button21 As Button
    Friend WithEvents Button22 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button39 As Button
    Friend WithEvents Button40 As Button
    Friend WithEvents Button41 As Button
    Friend WithEvents Button42 As Button
    Friend WithEvents Button43 As Button
    Friend WithEvents Button44 As Button
    Friend WithEvents btClean As Button
    Friend WithEvents btRequest As Button
    Friend WithEvents rbID As RadioButton
    Friend WithEvents rbName As RadioButton
    Friend WithEvents rbPhone As RadioButton
    Friend WithEvents rbEmail As RadioButton
    Friend WithEvents TmrSolOfertas As Timer
    Friend WithEvents lblError As Label
    Friend WithEvents pKeyboard As Panel
    Friend WithEvents pQuest As Panel
    Friend WithEvents lblQuest As Label
    Friend WithEvents btSi As Button
    Friend WithEvents btNo As Button
    Friend WithEvents pFinal As Panel
    Friend WithEvents lblThanks As Label
    Friend WithEvents lblAct As Label
End Class
