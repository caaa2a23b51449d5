<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.btTarjeta = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btSolicitud = New System.Windows.Forms.Button()
        Me.btCatalogo = New System.Windows.Forms.Button()
        Me.TmrVerOfertas = New System.Windows.Forms.Timer(Me.components)
        Me.LblStatus = New System.Windows.Forms.Label()
        Me.btOfertas = New System.Windows.Forms.Button()
        Me.BtEncuesta = New System.Windows.Forms.Button()
        Me.LblVer = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btTarjeta
        '
        Me.btTarjeta.BackColor = System.Drawing.Color.White
        Me.btTarjeta.BackgroundImage = CType(resources.GetObject("btTarjeta.BackgroundImage"), System.Drawing.Image)
        Me.btTarjeta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btTarjeta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btTarjeta.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btTarjeta.Location = New System.Drawing.Point(1318, 94)
        Me.btTarjeta.Name = "btTarjeta"
        Me.btTarjeta.Size = New System.Drawing.Size(227, 81)
        Me.btTarjeta.TabIndex = 0
        Me.btTarjeta.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Location = New System.Drawing.Point(57, 180)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1797, 589)
        Me.Panel1.TabIndex = 4
        '
        'btSolicitud
        '
        Me.btSolicitud.BackColor = System.Drawing.Color.White
        Me.btSolicitud.BackgroundImage = CType(resources.GetObject("btSolicitud.BackgroundImage"), System.Drawing.Image)
        Me.btSolicitud.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btSolicitud.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btSolicitud.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btSolicitud.Location = New System.Drawing.Point(1577, 94)
        Me.btSolicitud.Name = "btSolicitud"
        Me.btSolicitud.Size = New System.Drawing.Size(227, 81)
        Me.btSolicitud.TabIndex = 5
        Me.btSolicitud.UseVisualStyleBackColor = False
        '
        'btCatalogo
        '
        Me.btCatalogo.BackColor = System.Drawing.Color.White
        Me.btCatalogo.BackgroundImage = CType(resources.GetObject("btCatalogo.BackgroundImage"), System.Drawing.Image)
        Me.btCatalogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btCatalogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btCatalogo.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btCatalogo.Location = New System.Drawing.Point(34, 807)
        Me.btCatalogo.Name = "btCatalogo"
        Me.btCatalogo.Size = New System.Drawing.Size(227, 81)
        Me.btCatalogo.TabIndex = 6
        Me.btCatalogo.UseVisualStyleBackColor = False
        Me.btCatalogo.Visible = False
        '
        'TmrVerOfertas
        '
        Me.TmrVerOfertas.Interval = 60000
        '
        'LblStatus
        '
        Me.LblStatus.BackColor = System.Drawing.Color.White
        Me.LblStatus.Font = New System.Drawing.Font("Trebuchet MS", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus.Location = New System.Drawing.Point(386, 782)
        Me.LblStatus.Name = "LblStatus"
        Me.LblStatus.Size = New System.Drawing.Size(780, 31)
        Me.LblStatus.TabIndex = 7
        Me.LblStatus.Text = "Label1"
        Me.LblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblStatus.Visible = False
        '
        'btOfertas
        '
        Me.btOfertas.BackColor = System.Drawing.Color.White
        Me.btOfertas.BackgroundImage = CType(resources.GetObject("btOfertas.BackgroundImage"), System.Drawing.Image)
        Me.btOfertas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btOfertas.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btOfertas.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btOfertas.Location = New System.Drawing.Point(1059, 94)
        Me.btOfertas.Name = "btOfertas"
        Me.btOfertas.Size = New System.Drawing.Size(227, 81)
        Me.btOfertas.TabIndex = 8
        Me.btOfertas.UseVisualStyleBackColor = False
        '
        'BtEncuesta
        '
        Me.BtEncuesta.BackColor = System.Drawing.Color.White
        Me.BtEncuesta.BackgroundImage = CType(resources.GetObject("BtEncuesta.BackgroundImage"), System.Drawing.Image)
        Me.BtEncuesta.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtEncuesta.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtEncuesta.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtEncuesta.Location = New System.Drawing.Point(800, 94)
        Me.BtEncuesta.Name = "BtEncuesta"
        Me.BtEncuesta.Size = New System.Drawing.Size(227, 81)
        Me.BtEncuesta.TabIndex = 9
        Me.BtEncuesta.UseVisualStyleBackColor = False
        '
        'LblVer
        '
        Me.LblVer.AutoSize = True
        Me.LblVer.ForeColor = System.Drawing.Color.White
        Me.LblVer.Location = New System.Drawing.Point(95, 128)
        Me.LblVer.Name = "LblVer"
        Me.LblVer.Size = New System.Drawing.Size(39, 13)
        Me.LblVer.TabIndex = 10
        Me.LblVer.Text = "Label1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1920, 1080)
        Me.ControlBox = False
        Me.Controls.Add(Me.btTarjeta)
        Me.Controls.Add(Me.LblVer)
        Me.Controls.Add(Me.btSolicitud)
        Me.Controls.Add(Me.BtEncuesta)
        Me.Controls.Add(Me.btOfertas)
        Me.Controls.Add(Me.LblStatus)
        Me.Controls.Add(Me.btCatalogo)
        Me.Controls.Add(Me.Panel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btTarjeta As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btSolicitud As Button
    Friend WithEvents btCatalogo As Button
    Friend WithEvents TmrVerOfertas As Timer
    Friend WithEvents LblStatus As Label
    Friend WithEvents btOfertas As Button
    Friend WithEvents BtEncuesta As Button
    Friend WithEvents LblVer As Label
End Class
