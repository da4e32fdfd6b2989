<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.ButtonFE = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CUIT_Padron = New System.Windows.Forms.Button()
        Me.NroCUIT = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CAE = New System.Windows.Forms.TextBox()
        Me.FECHA_CAE = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CUIT_Datos = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'ButtonFE
        '
        Me.ButtonFE.Location = New System.Drawing.Point(28, 81)
        Me.ButtonFE.Name = "ButtonFE"
        Me.ButtonFE.Size = New System.Drawing.Size(92, 23)
        Me.ButtonFE.TabIndex = 0
        Me.ButtonFE.Text = "Obtener FE"
        Me.ButtonFE.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlLightLight
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(504, 31)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Ejemplo de uso de Facturación Electrónica"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CUIT_Padron
        '
        Me.CUIT_Padron.Location = New System.Drawing.Point(199, 183)
        Me.CUIT_Padron.Name = "CUIT_Padron"
        Me.CUIT_Padron.Size = New System.Drawing.Size(92, 23)
        Me.CUIT_Padron.TabIndex = 2
        Me.CUIT_Padron.Text = "Obtener Datos"
        Me.CUIT_Padron.UseVisualStyleBackColor = True
        '
        'NroCUIT
        '
        Me.NroCUIT.Location = New System.Drawing.Point(73, 185)
        Me.NroCUIT.Name = "NroCUIT"
        Me.NroCUIT.Size = New System.Drawing.Size(109, 20)
        Me.NroCUIT.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 188)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "CUIT:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 113)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "CAE:"
        '
        'CAE
        '
        Me.CAE.Enabled = False
        Me.CAE.Location = New System.Drawing.Point(66, 110)
        Me.CAE.Name = "CAE"
        Me.CAE.Size = New System.Drawing.Size(148, 20)
        Me.CAE.TabIndex = 8
        '
        'FECHA_CAE
        '
        Me.FECHA_CAE.Enabled = False
        Me.FECHA_CAE.Location = New System.Drawing.Point(231, 110)
        Me.FECHA_CAE.Name = "FECHA_CAE"
        Me.FECHA_CAE.Size = New System.Drawing.Size(103, 20)
        Me.FECHA_CAE.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(296, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "OBTENER DATOS DE UN CONTRIBUYENTE"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(27, 55)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(296, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "FACTURA ELECTRÓNICA"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CUIT_Datos
        '
        Me.CUIT_Datos.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CUIT_Datos.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CUIT_Datos.Location = New System.Drawing.Point(27, 223)
        Me.CUIT_Datos.Multiline = True
        Me.CUIT_Datos.Name = "CUIT_Datos"
        Me.CUIT_Datos.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.CUIT_Datos.Size = New System.Drawing.Size(445, 275)
        Me.CUIT_Datos.TabIndex = 12
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 524)
        Me.Controls.Add(Me.CUIT_Datos)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.FECHA_CAE)
        Me.Controls.Add(Me.CAE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NroCUIT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CUIT_Padron)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ButtonFE)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonFE As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CUIT_Padron As System.Windows.Forms.Button
    Friend WithEvents NroCUIT As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CAE As System.Windows.Forms.TextBox
    Friend WithEvents FECHA_CAE As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CUIT_Datos As System.Windows.Forms.TextBox

End Class
