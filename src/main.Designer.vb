<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class main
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
        Me.acrobatReaderProcess = New System.Diagnostics.Process
        Me.Exit_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'acrobatReaderProcess
        '
        Me.acrobatReaderProcess.StartInfo.Domain = ""
        Me.acrobatReaderProcess.StartInfo.LoadUserProfile = False
        Me.acrobatReaderProcess.StartInfo.Password = Nothing
        Me.acrobatReaderProcess.StartInfo.StandardErrorEncoding = Nothing
        Me.acrobatReaderProcess.StartInfo.StandardOutputEncoding = Nothing
        Me.acrobatReaderProcess.StartInfo.UserName = ""
        Me.acrobatReaderProcess.SynchronizingObject = Me
        '
        'Exit_Button
        '
        Me.Exit_Button.Location = New System.Drawing.Point(0, 0)
        Me.Exit_Button.Name = "Exit_Button"
        Me.Exit_Button.Size = New System.Drawing.Size(75, 23)
        Me.Exit_Button.TabIndex = 0
        Me.Exit_Button.Text = "Exit"
        Me.Exit_Button.UseVisualStyleBackColor = True
        '
        'main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(115, 24)
        Me.Controls.Add(Me.Exit_Button)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "main"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents acrobatReaderProcess As System.Diagnostics.Process
    Friend WithEvents Exit_Button As System.Windows.Forms.Button

End Class
