<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucChoix
    Inherits PreInstallation.UserControlBase

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RadioButtonDebug = New System.Windows.Forms.RadioButton()
        Me.RadioButtonRelease = New System.Windows.Forms.RadioButton()
        Me.ButtonOk = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(331, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Veuillez choisir le programme à installer:"
        '
        'RadioButtonDebug
        '
        Me.RadioButtonDebug.AutoSize = True
        Me.RadioButtonDebug.Checked = True
        Me.RadioButtonDebug.Location = New System.Drawing.Point(340, 72)
        Me.RadioButtonDebug.Name = "RadioButtonDebug"
        Me.RadioButtonDebug.Size = New System.Drawing.Size(57, 17)
        Me.RadioButtonDebug.TabIndex = 8
        Me.RadioButtonDebug.TabStop = True
        Me.RadioButtonDebug.Text = "Debug"
        Me.RadioButtonDebug.UseVisualStyleBackColor = True
        '
        'RadioButtonRelease
        '
        Me.RadioButtonRelease.AutoSize = True
        Me.RadioButtonRelease.Location = New System.Drawing.Point(340, 95)
        Me.RadioButtonRelease.Name = "RadioButtonRelease"
        Me.RadioButtonRelease.Size = New System.Drawing.Size(64, 17)
        Me.RadioButtonRelease.TabIndex = 9
        Me.RadioButtonRelease.Text = "Release"
        Me.RadioButtonRelease.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.Location = New System.Drawing.Point(452, 118)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(46, 25)
        Me.ButtonOk.TabIndex = 10
        Me.ButtonOk.Text = "Ok"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'ucChoix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.ButtonOk)
        Me.Controls.Add(Me.RadioButtonRelease)
        Me.Controls.Add(Me.RadioButtonDebug)
        Me.Controls.Add(Me.Label1)
        Me.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Name = "ucChoix"
        Me.Size = New System.Drawing.Size(501, 146)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.RadioButtonDebug, 0)
        Me.Controls.SetChildIndex(Me.RadioButtonRelease, 0)
        Me.Controls.SetChildIndex(Me.ButtonOk, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButtonDebug As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonRelease As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonOk As System.Windows.Forms.Button

End Class
