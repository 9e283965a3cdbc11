<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SMS_Message_Preview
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SMS_Message_Preview))
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.lblSenderNumber = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 7.75!, System.Drawing.FontStyle.Bold)
        Me.lblMessage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.lblMessage.Location = New System.Drawing.Point(0, 14)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(162, 150)
        Me.lblMessage.TabIndex = 0
        Me.lblMessage.Text = "با سلام؛" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "مراجعه کننده محترم جناب آقای محمد احمدی جواب آزمایش شما آماده است" & _
            " لطفا جهت دریافت هرچه سریعتر اقدام کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "با تشکر درمانگاه نمونه"
        '
        'lblSenderNumber
        '
        Me.lblSenderNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblSenderNumber.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblSenderNumber.Font = New System.Drawing.Font("Tahoma", 7.75!)
        Me.lblSenderNumber.Location = New System.Drawing.Point(0, 0)
        Me.lblSenderNumber.Name = "lblSenderNumber"
        Me.lblSenderNumber.Size = New System.Drawing.Size(162, 14)
        Me.lblSenderNumber.TabIndex = 1
        Me.lblSenderNumber.Text = "From: +98"
        Me.lblSenderNumber.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Frm_SMS_Message_Preview
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(162, 164)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblSenderNumber)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(640, 480)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(170, 190)
        Me.Name = "Frm_SMS_Message_Preview"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پیش نمایش پیامک"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents lblSenderNumber As System.Windows.Forms.Label
End Class
