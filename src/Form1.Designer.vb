<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Az űrlap felülírja a Dispose metódust az összetevők listájának törléséhez.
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

    'A Windows Form Designer igényli.
    Private components As System.ComponentModel.IContainer

    'MEGJEGYZÉS: A következő eljárást a Windows Form Designer igényli.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.nyomtatas = New System.Drawing.Printing.PrintDocument()
        Me.elonezet = New System.Windows.Forms.PrintPreviewControl()
        Me.nyomtatGomb = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'elonezet
        '
        Me.elonezet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.elonezet.Document = Me.nyomtatas
        Me.elonezet.Name = "elonezet"
        Me.elonezet.TabIndex = 1
        '
        'nyomtatGomb
        '
        Me.nyomtatGomb.Dock = System.Windows.Forms.DockStyle.Top
        Me.nyomtatGomb.Name = "nyomtatGomb"
        Me.nyomtatGomb.Size = New System.Drawing.Size(800, 30)
        Me.nyomtatGomb.TabIndex = 0
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 700)
        Me.Controls.Add(Me.elonezet)
        Me.Controls.Add(Me.nyomtatGomb)
        Me.Name = "Form1"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents nyomtatas As System.Drawing.Printing.PrintDocument
    Friend WithEvents elonezet As System.Windows.Forms.PrintPreviewControl
    Friend WithEvents nyomtatGomb As System.Windows.Forms.Button
End Class
