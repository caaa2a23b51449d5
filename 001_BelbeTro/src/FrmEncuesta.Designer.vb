<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FrmEncuesta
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmEncuesta))
        Me.BT1 = New System.Windows.Forms.Button()
        Me.BT2 = New System.Windows.Forms.Button()
        Me.BT3 = New System.Windows.Forms.Button()
        Me.BT4 = New System.Windows.Forms.Button()
        Me.lblQuestion = New System.Windows.Forms.Label()
        Me.lblThanks = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.lbl01 = New System.Windows.Forms.Label()
        Me.lbl02 = New System.Windows.Forms.Label()
        Me.lbl03 = New System.Windows.Forms.Label()
        Me.lbl04 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'BT1
        '
        Me.BT1.BackgroundImage = CType(resources.GetObject("BT1.BackgroundImage"), System.Drawing.Image)
        Me.BT1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BT1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT1.Location = New System.Drawing.Point(255, 205)
        Me.BT1.Name = "BT1"
        Me.BT1.Size = New System.Drawing.Size(244, 261)
        Me.BT1.TabIndex = 0
        Me.BT1.UseVisualStyleBackColor = True
        '
        'BT2
        '
        Me.BT2.BackgroundImage = CType(resources.GetObject("BT2.BackgroundImage"), System.Drawing.Image)
        Me.BT2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BT2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT2.Location = New System.Drawing.Point(598, 205)
        Me.BT2.Name = "BT2"
        Me.BT2.Size = New System.Drawing.Size(244, 261)
        Me.BT2.TabIndex = 1
        Me.BT2.UseVisualStyleBackColor = True
        '
        'BT3
        '
        Me.BT3.BackgroundImage = CType(resources.GetObject("BT3.BackgroundImage"), System.Drawing.Image)
        Me.BT3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BT3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT3.Location = New System.Drawing.Point(941, 205)
        Me.BT3.Name = "BT3"
        Me.BT3.Size = New System.Drawing.Size(244, 261)
        Me.BT3.TabIndex = 2
        Me.BT3.UseVisualStyleBackColor = True
        '
        'BT4
        '
        Me.BT4.BackgroundImage = CType(resources.GetObject("BT4.BackgroundImage"), System.Drawing.Image)
        Me.BT4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BT4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BT4.Location = New System.Drawing.Point(1284, 206)
        Me.BT4.Name = "BT4"
        Me.BT4.Size = New System.Drawing.Size(244, 261)
        Me.BT4.TabIndex = 3
        Me.BT4.UseVisualStyleBackColor = True
        '
        'lblQuestion
        '
        Me.lblQuestion.Font = New System.Drawing.Font("Trebuchet MS", 48.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuestion.Location = New System.Drawing.Point(110, 71)
        Me.lblQuestion.Name = "lblQuestion"
        Me.lblQuestion.Size = New System.Drawing.Size(1576, 78)
        Me.lblQuestion.TabIndex = 4
        Me.lblQuestion.Text = "¿Como fue su experiencia de compra?"
        Me.lblQuestion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblThanks
        '
        Me.lblThanks.AutoSize = True
        Me.lblThanks.Font = New System.Drawing.Font("Trebuchet MS", 72.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThanks.Location = New System.Drawing.Point(651, 271)
        Me.lblThanks.Name = "lblThanks"
        Me.lblThanks.Size = New System.Drawing.Size(465, 119)
        Me.lblThanks.TabIndex = 5
        Me.lblThanks.Text = "GRACIAS!"
        Me.lblThanks.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 6000
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 15000
        '
        'lbl01
        '
        Me.lbl01.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl01.Location = New System.Drawing.Point(259, 432)
        Me.lbl01.Name = "lbl01"
        Me.lbl01.Size = New System.Drawing.Size(236, 31)
        Me.lbl01.TabIndex = 6
        Me.lbl01.Text = "Muy satisfactoria"
        Me.lbl01.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl02
        '
        Me.lbl02.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl02.Location = New System.Drawing.Point(602, 432)
        Me.lbl02.Name = "lbl02"
        Me.lbl02.Size = New System.Drawing.Size(236, 31)
        Me.lbl02.TabIndex = 7
        Me.lbl02.Text = "Satisfactoria"
        Me.lbl02.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl03
        '
        Me.lbl03.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl03.Location = New System.Drawing.Point(944, 432)
        Me.lbl03.Name = "lbl03"
        Me.lbl03.Size = New System.Drawing.Size(236, 31)
        Me.lbl03.TabIndex = 8
        Me.lbl03.Text = "Poco satisfactoria"
        Me.lbl03.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl04
        '
        Me.lbl04.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl04.Location = New System.Drawing.Point(1288, 433)
        Me.lbl04.Name = "lbl04"
        Me.lbl04.Size = New System.Drawing.Size(236, 31)
        Me.lbl04.TabIndex = 9
        Me.lbl04.Text = "Insatisfactoria"
        Me.lbl04.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmEncuesta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1797, 589)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl04)
        Me.Controls.Add(Me.lbl03)
        Me.Controls.Add(Me.lbl02)
        Me.Controls.Add(Me.lbl01)
        Me.Controls.Add(Me.lblThanks)
        Me.Controls.Add(Me.lblQuestion)
        Me.Controls.Add(Me.BT4)
        Me.Controls.Add(Me.BT3)
        Me.Controls.Add(Me.BT2)
        Me.Controls.Add(Me.BT1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmEncuesta"
        Me.Text = "FrmEncuesta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BT1 As Button
    Friend WithEvents BT2 As Button
    Friend WithEvents BT3 As Button
    Friend WithEvents BT4 As Button
    Friend WithEvents lblQuestion As Label
    Friend WithEvents lblThanks As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents lbl01 As Label
    Friend WithEvents lbl02 As Label
    Friend WithEvents lbl03 As Label
    Friend WithEvents lbl04 As Label
End Class
