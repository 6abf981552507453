<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VerifDateParteneri
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VerifDateParteneri))
        Me.LorsadexVerifCF1 = New braneRex.lorsadexVerifCF
        Me.SuspendLayout()
        '
        'LorsadexVerifCF1
        '
        resources.ApplyResources(Me.LorsadexVerifCF1, "LorsadexVerifCF1")
        Me.LorsadexVerifCF1.Name = "LorsadexVerifCF1"
        '
        'VerifDateParteneri
        '
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.LorsadexVerifCF1)
        Me.Name = "VerifDateParteneri"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LorsadexVerifCF1 As braneRex.lorsadexVerifCF

End Class
