Partial Class Main
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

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
    Friend WithEvents txt1 As System.Windows.Forms.TextBox
    Friend WithEvents btnInfo As System.Windows.Forms.Button
    Friend WithEvents btnChat As System.Windows.Forms.Button
    Friend WithEvents btnIM As System.Windows.Forms.Button
    Friend WithEvents btnStatus As System.Windows.Forms.Button
    Friend WithEvents lblUICNumber As System.Windows.Forms.Label
    Friend WithEvents lvContacts As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MenuItem12 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem8 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem7 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem6 As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mmuMain As System.Windows.Forms.MainMenu
    Friend WithEvents mmuHelpAbout As System.Windows.Forms.MenuItem
    Friend WithEvents mmuBuddiesEdit As System.Windows.Forms.MenuItem
    Friend WithEvents mmuBuddiesAddFind As System.Windows.Forms.MenuItem
    Friend WithEvents mmuMainExit As System.Windows.Forms.MenuItem
    Friend WithEvents mmuMainSignOff As System.Windows.Forms.MenuItem
    Friend WithEvents mmuMainOptions As System.Windows.Forms.MenuItem
    Friend WithEvents mmuMainStatus As System.Windows.Forms.MenuItem
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(o) User1", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(a) User2", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(o) User3", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(o) User4", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(a) User5", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New System.Windows.Forms.ListViewItem.ListViewSubItem() {New System.Windows.Forms.ListViewItem.ListViewSubItem(Nothing, "(a) User6", System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"(a) User7"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"(a) User8"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"(a) User9"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"(a) User10"}, -1, System.Drawing.SystemColors.WindowText, System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer)), New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte)))
        Me.mmuMain = New System.Windows.Forms.MainMenu
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mmuMainStatus = New System.Windows.Forms.MenuItem
        Me.MenuItem7 = New System.Windows.Forms.MenuItem
        Me.mmuMainOptions = New System.Windows.Forms.MenuItem
        Me.MenuItem6 = New System.Windows.Forms.MenuItem
        Me.mmuMainSignOff = New System.Windows.Forms.MenuItem
        Me.mmuMainExit = New System.Windows.Forms.MenuItem
        Me.MenuItem8 = New System.Windows.Forms.MenuItem
        Me.mmuBuddiesAddFind = New System.Windows.Forms.MenuItem
        Me.mmuBuddiesEdit = New System.Windows.Forms.MenuItem
        Me.mmuHelpAbout = New System.Windows.Forms.MenuItem
        Me.MenuItem12 = New System.Windows.Forms.MenuItem
        Me.lvContacts = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.lblUICNumber = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnStatus = New System.Windows.Forms.Button
        Me.btnIM = New System.Windows.Forms.Button
        Me.btnChat = New System.Windows.Forms.Button
        Me.btnInfo = New System.Windows.Forms.Button
        Me.txt1 = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'mmuMain
        '
        Me.mmuMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem1, Me.MenuItem8, Me.mmuHelpAbout})
        '
        'MenuItem1
        '
        Me.MenuItem1.Index = 0
        Me.MenuItem1.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmuMainStatus, Me.MenuItem7, Me.mmuMainOptions, Me.MenuItem6, Me.mmuMainSignOff, Me.mmuMainExit})
        Me.MenuItem1.Text = "Main"
        '
        'mmuMainStatus
        '
        Me.mmuMainStatus.Enabled = False
        Me.mmuMainStatus.Index = 0
        Me.mmuMainStatus.Text = "Status ..."
        '
        'MenuItem7
        '
        Me.MenuItem7.Enabled = False
        Me.MenuItem7.Index = 1
        Me.MenuItem7.Text = "-"
        '
        'mmuMainOptions
        '
        Me.mmuMainOptions.Enabled = False
        Me.mmuMainOptions.Index = 2
        Me.mmuMainOptions.Text = "Options ..."
        '
        'MenuItem6
        '
        Me.MenuItem6.Enabled = False
        Me.MenuItem6.Index = 3
        Me.MenuItem6.Text = "-"
        '
        'mmuMainSignOff
        '
        Me.mmuMainSignOff.Enabled = False
        Me.mmuMainSignOff.Index = 4
        Me.mmuMainSignOff.Text = "Sign Off"
        '
        'mmuMainExit
        '
        Me.mmuMainExit.Index = 5
        Me.mmuMainExit.Text = "Exit"
        '
        'MenuItem8
        '
        Me.MenuItem8.Index = 1
        Me.MenuItem8.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mmuBuddiesAddFind, Me.mmuBuddiesEdit})
        Me.MenuItem8.Text = "Buddies"
        '
        'mmuBuddiesAddFind
        '
        Me.mmuBuddiesAddFind.Enabled = False
        Me.mmuBuddiesAddFind.Index = 0
        Me.mmuBuddiesAddFind.Text = "Add / Find ..."
        '
        'mmuBuddiesEdit
        '
        Me.mmuBuddiesEdit.Enabled = False
        Me.mmuBuddiesEdit.Index = 1
        Me.mmuBuddiesEdit.Text = "Edit ..."
        '
        'mmuHelpAbout
        '
        Me.mmuHelpAbout.Index = 2
        Me.mmuHelpAbout.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.MenuItem12})
        Me.mmuHelpAbout.Text = "Help"
        '
        'MenuItem12
        '
        Me.MenuItem12.Enabled = False
        Me.MenuItem12.Index = 0
        Me.MenuItem12.Text = "About ..."
        '
        'lvContacts
        '
        Me.lvContacts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvContacts.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(197, Byte), Integer), CType(CType(202, Byte), Integer))
        Me.lvContacts.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvContacts.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        Me.lvContacts.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10})
        Me.lvContacts.Location = New System.Drawing.Point(0, 24)
        Me.lvContacts.MultiSelect = False
        Me.lvContacts.Name = "lvContacts"
        Me.lvContacts.Size = New System.Drawing.Size(132, 112)
        Me.lvContacts.TabIndex = 0
        Me.lvContacts.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 120
        '
        'lblUICNumber
        '
        Me.lblUICNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUICNumber.Location = New System.Drawing.Point(40, 0)
        Me.lblUICNumber.Name = "lblUICNumber"
        Me.lblUICNumber.Size = New System.Drawing.Size(104, 23)
        Me.lblUICNumber.TabIndex = 1
        Me.lblUICNumber.Text = "-OFFLINE-"
        Me.lblUICNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "UIC #:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnStatus
        '
        Me.btnStatus.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnStatus.Enabled = False
        Me.btnStatus.Location = New System.Drawing.Point(0, 216)
        Me.btnStatus.Name = "btnStatus"
        Me.btnStatus.Size = New System.Drawing.Size(132, 23)
        Me.btnStatus.TabIndex = 3
        Me.btnStatus.Text = "(o) Online"
        '
        'btnIM
        '
        Me.btnIM.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnIM.Location = New System.Drawing.Point(0, 248)
        Me.btnIM.Name = "btnIM"
        Me.btnIM.Size = New System.Drawing.Size(40, 23)
        Me.btnIM.TabIndex = 4
        Me.btnIM.Text = "IM"
        '
        'btnChat
        '
        Me.btnChat.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnChat.Location = New System.Drawing.Point(92, 248)
        Me.btnChat.Name = "btnChat"
        Me.btnChat.Size = New System.Drawing.Size(40, 23)
        Me.btnChat.TabIndex = 5
        Me.btnChat.Text = "Chat"
        '
        'btnInfo
        '
        Me.btnInfo.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnInfo.Location = New System.Drawing.Point(46, 248)
        Me.btnInfo.Name = "btnInfo"
        Me.btnInfo.Size = New System.Drawing.Size(40, 23)
        Me.btnInfo.TabIndex = 6
        Me.btnInfo.Text = "Info"
        '
        'txt1
        '
        Me.txt1.Location = New System.Drawing.Point(8, 168)
        Me.txt1.Name = "txt1"
        Me.txt1.TabIndex = 7
        Me.txt1.Text = "TextBox1"
        '
        'Main
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(113, Byte), Integer), CType(CType(158, Byte), Integer), CType(CType(172, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(132, 273)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.txt1, Me.btnInfo, Me.btnChat, Me.btnIM, Me.btnStatus, Me.lblUICNumber, Me.Label2, Me.lvContacts})
        Me.Menu = Me.mmuMain
        Me.Name = "Main"
        Me.Text = "UIC"
        Me.ResumeLayout(False)

    End Sub

#End Region
End Class
