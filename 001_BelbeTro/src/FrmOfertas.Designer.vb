<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOfertas
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ' NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    ' Se puede modificar usando el Diseñador de Windows Forms.  
    ' No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOfertas))
        Me.PB1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btBack = New System.Windows.Forms.Button()
        Me.BtForward = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PB1
        '
        Me.PB1.BackgroundImage = CType(resources.GetObject("PB1.BackgroundImage"), System.Drawing.Image)
        Me.PB1.ErrorImage = Nothing
        Me.PB1.Location = New System.Drawing.Point(520, 0)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(764, 589)
        Me.PB1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB1.TabIndex = 0
        Me.PB1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 5000
        '
        'btBack
        '
        Me.btBack.BackColor = System.Drawing.Color.White
        Me.btBack.BackgroundImage = CType(resources.GetObject("btBack.BackgroundImage"), System.Drawing.Image)
        Me.btBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBack.Location = New System.Drawing.Point(234, 201)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(116, 135)
        Me.btBack.TabIndex = 3
        Me.btBack.UseVisualStyleBackColor = False
        '
        'BtForward
        '
        Me.BtForward.BackColor = System.Drawing.Color.White
        Me.BtForward.BackgroundImage = CType(resources.GetObject("BtForward.BackgroundImage"), System.Drawing.Image)
        Me.BtForward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtForward.Location = New System.Drawing.Point(1440, 201)
        Me.BtForward.Name = "BtForward"
        Me.BtForward.Size = New System.Drawing.Size(116, 135)
        Me.BtForward.TabIndex = 4
        Me.BtForward.UseVisualStyleBackColor = False
        '
        'Timer2
        '
        Me.Timer2.Interval = 10000
        '
        'FrmOfertas
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1797, 589)
        Me.ControlBox = False
        Me.Controls.Add(Me.BtForward)
        Me.Controls.Add(Me.btBack)
        Me.Controls.Add(Me.PB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmOfertas"
        Me.Text = "FrmOfertas"
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btBack As System.Windows.Forms.Button
    Friend WithEvents BtForward As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
End Class
