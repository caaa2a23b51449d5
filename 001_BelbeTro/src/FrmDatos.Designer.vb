<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDatos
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmDatos))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btCerrar = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LblUltSaldo = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblMinimo = New System.Windows.Forms.Label()
        Me.LblDispo = New System.Windows.Forms.Label()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Bt_ImpSaldo = New System.Windows.Forms.Button()
        Me.Bt_Print = New System.Windows.Forms.Button()
        Me.LblBtPrntDisable = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(229, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(148, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre:"
        '
        'btCerrar
        '
        Me.btCerrar.BackColor = System.Drawing.Color.White
        Me.btCerrar.BackgroundImage = CType(resources.GetObject("btCerrar.BackgroundImage"), System.Drawing.Image)
        Me.btCerrar.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCerrar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCerrar.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCerrar.Location = New System.Drawing.Point(135, 236)
        Me.btCerrar.Name = "btCerrar"
        Me.btCerrar.Size = New System.Drawing.Size(116, 135)
        Me.btCerrar.TabIndex = 2
        Me.btCerrar.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.LblUltSaldo)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.lblMinimo)
        Me.Panel1.Controls.Add(Me.LblDispo)
        Me.Panel1.Controls.Add(Me.lblLimit)
        Me.Panel1.Controls.Add(Me.lblAccount)
        Me.Panel1.Controls.Add(Me.lblName)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(296, 117)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(981, 389)
        Me.Panel1.TabIndex = 3
        '
        'LblUltSaldo
        '
        Me.LblUltSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblUltSaldo.Location = New System.Drawing.Point(384, 189)
        Me.LblUltSaldo.Name = "LblUltSaldo"
        Me.LblUltSaldo.Size = New System.Drawing.Size(571, 37)
        Me.LblUltSaldo.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(156, 189)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(221, 37)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Último Saldo:"
        '
        'lblMinimo
        '
        Me.lblMinimo.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMinimo.Location = New System.Drawing.Point(384, 296)
        Me.lblMinimo.Name = "lblMinimo"
        Me.lblMinimo.Size = New System.Drawing.Size(571, 37)
        Me.lblMinimo.TabIndex = 12
        '
        'LblDispo
        '
        Me.LblDispo.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDispo.Location = New System.Drawing.Point(384, 241)
        Me.LblDispo.Name = "LblDispo"
        Me.LblDispo.Size = New System.Drawing.Size(571, 37)
        Me.LblDispo.TabIndex = 10
        '
        'lblLimit
        '
        Me.lblLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLimit.Location = New System.Drawing.Point(384, 136)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(571, 37)
        Me.lblLimit.TabIndex = 9
        '
        'lblAccount
        '
        Me.lblAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccount.Location = New System.Drawing.Point(384, 82)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(571, 37)
        Me.lblAccount.TabIndex = 8
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(384, 28)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(571, 37)
        Me.lblName.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(151, 296)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(226, 37)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Pago mínimo:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(191, 241)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(186, 37)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Disponible:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(99, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(278, 37)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Límite de crédito:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(241, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(136, 37)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Cuenta:"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.White
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(335, 24)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(796, 42)
        Me.lblStatus.TabIndex = 47
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 15000
        '
        'Bt_ImpSaldo
        '
        Me.Bt_ImpSaldo.BackColor = System.Drawing.Color.White
        Me.Bt_ImpSaldo.BackgroundImage = CType(resources.GetObject("Bt_ImpSaldo.BackgroundImage"), System.Drawing.Image)
        Me.Bt_ImpSaldo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bt_ImpSaldo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_ImpSaldo.Location = New System.Drawing.Point(1366, 366)
        Me.Bt_ImpSaldo.Name = "Bt_ImpSaldo"
        Me.Bt_ImpSaldo.Size = New System.Drawing.Size(366, 149)
        Me.Bt_ImpSaldo.TabIndex = 50
        Me.Bt_ImpSaldo.UseVisualStyleBackColor = False
        '
        'Bt_Print
        '
        Me.Bt_Print.BackColor = System.Drawing.Color.White
        Me.Bt_Print.BackgroundImage = CType(resources.GetObject("Bt_Print.BackgroundImage"), System.Drawing.Image)
        Me.Bt_Print.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bt_Print.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bt_Print.Location = New System.Drawing.Point(1366, 149)
        Me.Bt_Print.Name = "Bt_Print"
        Me.Bt_Print.Size = New System.Drawing.Size(366, 149)
        Me.Bt_Print.TabIndex = 49
        Me.Bt_Print.UseVisualStyleBackColor = False
        '
        'LblBtPrntDisable
        '
        Me.LblBtPrntDisable.AutoSize = True
        Me.LblBtPrntDisable.BackColor = System.Drawing.Color.Yellow
        Me.LblBtPrntDisable.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblBtPrntDisable.ForeColor = System.Drawing.Color.Red
        Me.LblBtPrntDisable.Location = New System.Drawing.Point(1394, 271)
        Me.LblBtPrntDisable.Name = "LblBtPrntDisable"
        Me.LblBtPrntDisable.Size = New System.Drawing.Size(317, 25)
        Me.LblBtPrntDisable.TabIndex = 51
        Me.LblBtPrntDisable.Text = "No Disponible en este momento"
        Me.LblBtPrntDisable.Visible = False
        '
        'FrmDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1797, 589)
        Me.ControlBox = False
        Me.Controls.Add(Me.LblBtPrntDisable)
        Me.Controls.Add(Me.Bt_ImpSaldo)
        Me.Controls.Add(Me.Bt_Print)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btCerrar)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmDatos"
        Me.Text = "FrmDatos"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents btCerrar As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents lblMinimo As Label
    Friend WithEvents LblDispo As Label
    Friend WithEvents lblLimit As Label
    Friend WithEvents lblAccount As Label
    Friend WithEvents lblName As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Bt_ImpSaldo As Button
    Friend WithEvents Bt_Print As Button
    Friend WithEvents LblUltSaldo As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LblBtPrntDisable As Label
End Class
