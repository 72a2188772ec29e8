<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormPrincipalePreInstallation
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.UcChoix1 = New PreInstallation.ucChoix()
        Me.SuspendLayout()
        '
        'UcChoix1
        '
        Me.UcChoix1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcChoix1.Location = New System.Drawing.Point(0, 0)
        Me.UcChoix1.Name = "UcChoix1"
        Me.UcChoix1.Size = New System.Drawing.Size(501, 146)
        Me.UcChoix1.TabIndex = 0
        '
        'FormPrincipalePreInstallation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(501, 146)
        Me.Controls.Add(Me.UcChoix1)
        Me.Name = "FormPrincipalePreInstallation"
        Me.Text = "PreInstallation"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UcChoix1 As PreInstallation.ucChoix

End Class
