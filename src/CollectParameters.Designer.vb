<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CollectParameters
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
        Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.TextEdit1 = New DevExpress.XtraEditors.TextEdit()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(16, 16)
        Me.CheckEdit1.Size = New System.Drawing.Size(380, 24)
        Me.CheckEdit1.TabIndex = 0
        Me.CheckEdit1.Properties.Caption = "Process the email body"
        Me.CheckEdit1.Name = "CheckEdit1"
        '
        'CheckEdit2
        '
        Me.CheckEdit2.Location = New System.Drawing.Point(16, 44)
        Me.CheckEdit2.Size = New System.Drawing.Size(380, 24)
        Me.CheckEdit2.TabIndex = 1
        Me.CheckEdit2.Properties.Caption = "Save attachments"
        Me.CheckEdit2.Name = "CheckEdit2"
        '
        'CheckEdit3
        '
        Me.CheckEdit3.Location = New System.Drawing.Point(16, 72)
        Me.CheckEdit3.Size = New System.Drawing.Size(380, 24)
        Me.CheckEdit3.TabIndex = 2
        Me.CheckEdit3.Properties.Caption = "Do not mark as read"
        Me.CheckEdit3.Name = "CheckEdit3"
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(16, 104)
        Me.LabelControl1.Size = New System.Drawing.Size(380, 20)
        Me.LabelControl1.Text = "Attachment folder:"
        Me.LabelControl1.Name = "LabelControl1"
        '
        'TextEdit1
        '
        Me.TextEdit1.Location = New System.Drawing.Point(16, 126)
        Me.TextEdit1.Size = New System.Drawing.Size(380, 24)
        Me.TextEdit1.TabIndex = 3
        Me.TextEdit1.Name = "TextEdit1"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Location = New System.Drawing.Point(306, 164)
        Me.SimpleButton1.Size = New System.Drawing.Size(90, 28)
        Me.SimpleButton1.TabIndex = 4
        Me.SimpleButton1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton1.Text = "Start"
        Me.SimpleButton1.Name = "SimpleButton1"
        '
        'CollectParameters
        '
        Me.ClientSize = New System.Drawing.Size(412, 208)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Extract Any Mail Ultimate: Start Task"
        Me.AcceptButton = Me.SimpleButton1
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.CheckEdit3)
        Me.Controls.Add(Me.CheckEdit2)
        Me.Controls.Add(Me.CheckEdit1)
        Me.Name = "CollectParameters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TextEdit1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
End Class
