<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCatalogs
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmCatalogs))
        Me.btBack = New System.Windows.Forms.Button()
        Me.btForward = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btBack
        '
        Me.btBack.BackColor = System.Drawing.Color.White
        Me.btBack.BackgroundImage = CType(resources.GetObject("btBack.BackgroundImage"), System.Drawing.Image)
        Me.btBack.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btBack.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btBack.Location = New System.Drawing.Point(59, 203)
        Me.btBack.Margin = New System.Windows.Forms.Padding(4)
        Me.btBack.Name = "btBack"
        Me.btBack.Size = New System.Drawing.Size(155, 166)
        Me.btBack.TabIndex = 3
        Me.btBack.UseVisualStyleBackColor = False
        '
        'btForward
        '
        Me.btForward.BackColor = System.Drawing.Color.White
        Me.btForward.BackgroundImage = CType(resources.GetObject("btForward.BackgroundImage"), System.Drawing.Image)
        Me.btForward.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btForward.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btForward.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btForward.Location = New System.Drawing.Point(1494, 220)
        Me.btForward.Margin = New System.Windows.Forms.Padding(4)
        Me.btForward.Name = "btForward"
        Me.btForward.Size = New System.Drawing.Size(155, 166)
        Me.btForward.TabIndex = 4
        Me.btForward.UseVisualStyleBackColor = False
        '
        'FrmCatalogs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1702, 661)
        Me.ControlBox = False
        Me.Controls.Add(Me.btForward)
        Me.Controls.Add(Me.btBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmCatalogs"
        Me.Text = "FrmCatalogs"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btBack As Button
    Friend WithEvents btForward As Button
End Class
