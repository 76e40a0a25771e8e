Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.mainTab = New System.Windows.Forms.TabControl()
        Me.tabPath = New System.Windows.Forms.TabPage()
        Me.btnNap = New System.Windows.Forms.Button()
        Me.txtPoint = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nPointAdd = New System.Windows.Forms.Label()
        Me.nPoint = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnKiemTra = New System.Windows.Forms.Button()
        Me.txtAccount = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabServer = New System.Windows.Forms.TabPage()
        Me.btnSaveServerInfo = New System.Windows.Forms.Button()
        Me.btnCheckConnect = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.txtUsename = New System.Windows.Forms.TextBox()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.mainTab.SuspendLayout()
        Me.tabPath.SuspendLayout()
        Me.tabServer.SuspendLayout()
        Me.SuspendLayout()
        '
        'mainTab
        '
        Me.mainTab.Controls.Add(Me.tabPath)
        Me.mainTab.Controls.Add(Me.tabServer)
        Me.mainTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mainTab.Location = New System.Drawing.Point(0, 0)
        Me.mainTab.Name = "mainTab"
        Me.mainTab.SelectedIndex = 0
        Me.mainTab.Size = New System.Drawing.Size(801, 468)
        Me.mainTab.TabIndex = 0
        '
        'tabPath
        '
        Me.tabPath.Controls.Add(Me.Button1)
        Me.tabPath.Controls.Add(Me.btnNap)
        Me.tabPath.Controls.Add(Me.txtPoint)
        Me.tabPath.Controls.Add(Me.Label8)
        Me.tabPath.Controls.Add(Me.nPointAdd)
        Me.tabPath.Controls.Add(Me.nPoint)
        Me.tabPath.Controls.Add(Me.Label3)
        Me.tabPath.Controls.Add(Me.Label2)
        Me.tabPath.Controls.Add(Me.btnKiemTra)
        Me.tabPath.Controls.Add(Me.txtAccount)
        Me.tabPath.Controls.Add(Me.Label1)
        Me.tabPath.Location = New System.Drawing.Point(4, 22)
        Me.tabPath.Name = "tabPath"
        Me.tabPath.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPath.Size = New System.Drawing.Size(793, 442)
        Me.tabPath.TabIndex = 0
        Me.tabPath.Text = "Thông tin nhân vật"
        Me.tabPath.UseVisualStyleBackColor = True
        '
        'btnNap
        '
        Me.btnNap.Enabled = False
        Me.btnNap.Location = New System.Drawing.Point(151, 150)
        Me.btnNap.Name = "btnNap"
        Me.btnNap.Size = New System.Drawing.Size(161, 23)
        Me.btnNap.TabIndex = 9
        Me.btnNap.Text = "Nạp"
        Me.btnNap.UseVisualStyleBackColor = True
        '
        'txtPoint
        '
        Me.txtPoint.Enabled = False
        Me.txtPoint.Location = New System.Drawing.Point(151, 124)
        Me.txtPoint.MaxLength = 100
        Me.txtPoint.Name = "txtPoint"
        Me.txtPoint.Size = New System.Drawing.Size(161, 20)
        Me.txtPoint.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(50, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Số lượng xu nạp :"
        '
        'nPointAdd
        '
        Me.nPointAdd.AutoSize = True
        Me.nPointAdd.Location = New System.Drawing.Point(148, 96)
        Me.nPointAdd.Name = "nPointAdd"
        Me.nPointAdd.Size = New System.Drawing.Size(13, 13)
        Me.nPointAdd.TabIndex = 6
        Me.nPointAdd.Text = "0"
        '
        'nPoint
        '
        Me.nPoint.AutoSize = True
        Me.nPoint.Location = New System.Drawing.Point(148, 68)
        Me.nPoint.Name = "nPoint"
        Me.nPoint.Size = New System.Drawing.Size(13, 13)
        Me.nPoint.TabIndex = 5
        Me.nPoint.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(95, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Số lượng xu dự bị :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Số lượng xu thực dùng :"
        '
        'btnKiemTra
        '
        Me.btnKiemTra.Location = New System.Drawing.Point(151, 37)
        Me.btnKiemTra.Name = "btnKiemTra"
        Me.btnKiemTra.Size = New System.Drawing.Size(161, 23)
        Me.btnKiemTra.TabIndex = 2
        Me.btnKiemTra.Text = "Kiểm tra tài khoản"
        Me.btnKiemTra.UseVisualStyleBackColor = True
        '
        'txtAccount
        '
        Me.txtAccount.Location = New System.Drawing.Point(151, 11)
        Me.txtAccount.MaxLength = 100
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.Size = New System.Drawing.Size(161, 20)
        Me.txtAccount.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(101, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Thông tin Account :"
        '
        'tabServer
        '
        Me.tabServer.Controls.Add(Me.btnSaveServerInfo)
        Me.tabServer.Controls.Add(Me.btnCheckConnect)
        Me.tabServer.Controls.Add(Me.txtPassword)
        Me.tabServer.Controls.Add(Me.txtUsename)
        Me.tabServer.Controls.Add(Me.txtDatabase)
        Me.tabServer.Controls.Add(Me.Label7)
        Me.tabServer.Controls.Add(Me.Label6)
        Me.tabServer.Controls.Add(Me.Label5)
        Me.tabServer.Controls.Add(Me.txtServer)
        Me.tabServer.Controls.Add(Me.Label4)
        Me.tabServer.Location = New System.Drawing.Point(4, 22)
        Me.tabServer.Name = "tabServer"
        Me.tabServer.Padding = New System.Windows.Forms.Padding(3)
        Me.tabServer.Size = New System.Drawing.Size(793, 442)
        Me.tabServer.TabIndex = 1
        Me.tabServer.Text = "Cấu hình kết nối"
        Me.tabServer.UseVisualStyleBackColor = True
        '
        'btnSaveServerInfo
        '
        Me.btnSaveServerInfo.Location = New System.Drawing.Point(160, 128)
        Me.btnSaveServerInfo.Name = "btnSaveServerInfo"
        Me.btnSaveServerInfo.Size = New System.Drawing.Size(70, 23)
        Me.btnSaveServerInfo.TabIndex = 11
        Me.btnSaveServerInfo.Text = "&Lưu"
        Me.btnSaveServerInfo.UseVisualStyleBackColor = True
        '
        'btnCheckConnect
        '
        Me.btnCheckConnect.Location = New System.Drawing.Point(56, 128)
        Me.btnCheckConnect.Name = "btnCheckConnect"
        Me.btnCheckConnect.Size = New System.Drawing.Size(98, 23)
        Me.btnCheckConnect.TabIndex = 10
        Me.btnCheckConnect.Text = "&Kiểm tra kết nối"
        Me.btnCheckConnect.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(105, 100)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(125, 20)
        Me.txtPassword.TabIndex = 9
        '
        'txtUsename
        '
        Me.txtUsename.Location = New System.Drawing.Point(105, 75)
        Me.txtUsename.Name = "txtUsename"
        Me.txtUsename.Size = New System.Drawing.Size(125, 20)
        Me.txtUsename.TabIndex = 8
        '
        'txtDatabase
        '
        Me.txtDatabase.Location = New System.Drawing.Point(105, 49)
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.Size = New System.Drawing.Size(125, 20)
        Me.txtDatabase.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 103)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Password"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(57, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "UserName"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Database"
        '
        'txtServer
        '
        Me.txtServer.Location = New System.Drawing.Point(105, 23)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(125, 20)
        Me.txtServer.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(24, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Server"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(312, 10)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(27, 23)
        Me.Button1.TabIndex = 10
        Me.Button1.Text = "RS"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(801, 468)
        Me.Controls.Add(Me.mainTab)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main"
        Me.Text = "Nạp card by gardedex"
        Me.mainTab.ResumeLayout(False)
        Me.tabPath.ResumeLayout(False)
        Me.tabPath.PerformLayout()
        Me.tabServer.ResumeLayout(False)
        Me.tabServer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents mainTab As System.Windows.Forms.TabControl
    Friend WithEvents tabPath As System.Windows.Forms.TabPage
    Friend WithEvents tabServer As System.Windows.Forms.TabPage
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtUsename As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabase As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnSaveServerInfo As System.Windows.Forms.Button
    Friend WithEvents btnCheckConnect As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtAccount As System.Windows.Forms.TextBox
    Friend WithEvents btnKiemTra As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nPointAdd As System.Windows.Forms.Label
    Friend WithEvents nPoint As System.Windows.Forms.Label
    Friend WithEvents txtPoint As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnNap As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
