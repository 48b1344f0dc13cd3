<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Version1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private Sub Version1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Title and version come from the assembly's application info at load time, and vbCrLf
        ' puts the version on its own line.
        Label1.Text = My.Application.Info.Title & vbCrLf & "Version " & My.Application.Info.Version.ToString()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Label1 = New Label()
        SuspendLayout()
        ' 
        ' Label1
        ' 
        Label1.Dock = DockStyle.Fill
        Label1.Name = "Label1"
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Version1
        ' 
        AutoScaleDimensions = New System.Drawing.SizeF(6F, 12F)
        AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        ClientSize = New System.Drawing.Size(280, 100)
        Controls.Add(Label1)
        MaximizeBox = False
        MinimizeBox = False
        Name = "Version1"
        StartPosition = FormStartPosition.CenterParent
        Text = "Version"
        ResumeLayout(False)
    End Sub

End Class
