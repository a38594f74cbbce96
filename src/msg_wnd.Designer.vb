Partial Class msg_wnd
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblUIC = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblNickName = New System.Windows.Forms.Label
        Me.rtbHistory = New System.Windows.Forms.RichTextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.rtbSend = New System.Windows.Forms.RichTextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.btnSend = New System.Windows.Forms.Button
        Me.btnHide = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UIC# :"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(440, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label2.Size = New System.Drawing.Size(32, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Nick :"
        '
        'lblUIC
        '
        Me.lblUIC.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUIC.Location = New System.Drawing.Point(40, 5)
        Me.lblUIC.Name = "lblUIC"
        Me.lblUIC.Size = New System.Drawing.Size(72, 23)
        Me.lblUIC.TabIndex = 2
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblNickName, Me.lblUIC, Me.Label1, Me.Label2})
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 32)
        Me.Panel1.TabIndex = 3
        '
        'lblNickName
        '
        Me.lblNickName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNickName.Location = New System.Drawing.Point(240, 5)
        Me.lblNickName.Name = "lblNickName"
        Me.lblNickName.Size = New System.Drawing.Size(192, 23)
        Me.lblNickName.TabIndex = 3
        Me.lblNickName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rtbHistory
        '
        Me.rtbHistory.Location = New System.Drawing.Point(8, 40)
        Me.rtbHistory.Name = "rtbHistory"
        Me.rtbHistory.ReadOnly = True
        Me.rtbHistory.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbHistory.Size = New System.Drawing.Size(392, 104)
        Me.rtbHistory.TabIndex = 4
        Me.rtbHistory.Text = "History"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel2.Location = New System.Drawing.Point(8, 144)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(392, 24)
        Me.Panel2.TabIndex = 4
        '
        'rtbSend
        '
        Me.rtbSend.Location = New System.Drawing.Point(8, 168)
        Me.rtbSend.Name = "rtbSend"
        Me.rtbSend.Size = New System.Drawing.Size(392, 72)
        Me.rtbSend.TabIndex = 5
        Me.rtbSend.Text = ""
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(408, 48)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(408, 176)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.TabIndex = 7
        Me.PictureBox2.TabStop = False
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(320, 248)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.TabIndex = 8
        Me.btnSend.Text = "Send"
        '
        'btnHide
        '
        Me.btnHide.Location = New System.Drawing.Point(432, 240)
        Me.btnHide.Name = "btnHide"
        Me.btnHide.Size = New System.Drawing.Size(40, 32)
        Me.btnHide.TabIndex = 10
        Me.btnHide.Text = "Hide_Test"
        '
        'msg_wnd
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(214, Byte), Integer), CType(CType(201, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(480, 278)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnHide, Me.btnSend, Me.PictureBox2, Me.PictureBox1, Me.rtbSend, Me.rtbHistory, Me.Panel1, Me.Panel2})
        Me.Name = "msg_wnd"
        Me.Text = "Quick Message"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblNickName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rtbHistory As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents rtbSend As System.Windows.Forms.RichTextBox
    Friend WithEvents lblUIC As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnHide As System.Windows.Forms.Button
End Class
