<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TB_Src = New System.Windows.Forms.TextBox()
        Me.Bt_Src = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog_Rep = New System.Windows.Forms.FolderBrowserDialog()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Btn_Generer = New System.Windows.Forms.Button()
        Me.BT_Dest = New System.Windows.Forms.Button()
        Me.TB_Dest = New System.Windows.Forms.TextBox()
        Me.FolderBrowserDialog_Dest = New System.Windows.Forms.FolderBrowserDialog()
        Me.TV_Dest = New System.Windows.Forms.TreeView()
        Me.TB_PGM = New System.Windows.Forms.DataGridView()
        Me.GroupBoxSource = New System.Windows.Forms.GroupBox()
        Me.GroupBoxDest = New System.Windows.Forms.GroupBox()
        Me.GroupBoxParam = New System.Windows.Forms.GroupBox()
        Me.CB_NRT = New System.Windows.Forms.CheckBox()
        Me.CB_WIFI = New System.Windows.Forms.CheckBox()
        Me.TB_URL = New System.Windows.Forms.TextBox()
        Me.TB_IP = New System.Windows.Forms.TextBox()
        Me.TB_PW = New System.Windows.Forms.TextBox()
        Me.TB_SSID = New System.Windows.Forms.TextBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1T = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.TB_PGM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSource.SuspendLayout()
        Me.GroupBoxDest.SuspendLayout()
        Me.GroupBoxParam.SuspendLayout()
        Me.SuspendLayout()
        '
        'TB_Src
        '
        Me.TB_Src.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Rep", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TB_Src.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Src.Location = New System.Drawing.Point(6, 19)
        Me.TB_Src.Name = "TB_Src"
        Me.TB_Src.Size = New System.Drawing.Size(209, 20)
        Me.TB_Src.TabIndex = 0
        Me.TB_Src.Text = My.MySettings.Default.Rep
        Me.ToolTip1.SetToolTip(Me.TB_Src, "Directory for the source")
        '
        'Bt_Src
        '
        Me.Bt_Src.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bt_Src.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bt_Src.Location = New System.Drawing.Point(215, 19)
        Me.Bt_Src.Name = "Bt_Src"
        Me.Bt_Src.Size = New System.Drawing.Size(69, 20)
        Me.Bt_Src.TabIndex = 2
        Me.Bt_Src.Text = "Browse"
        Me.Bt_Src.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.Location = New System.Drawing.Point(84, 298)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(91, 17)
        Me.RadioButton1.TabIndex = 5
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Programs only"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.Location = New System.Drawing.Point(248, 298)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(57, 17)
        Me.RadioButton2.TabIndex = 6
        Me.RadioButton2.Text = "All files"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(278, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Select the programs that you want to copy.  (CTRL+Click)"
        '
        'Btn_Generer
        '
        Me.Btn_Generer.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Btn_Generer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Btn_Generer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_Generer.Location = New System.Drawing.Point(0, 328)
        Me.Btn_Generer.Name = "Btn_Generer"
        Me.Btn_Generer.Size = New System.Drawing.Size(891, 33)
        Me.Btn_Generer.TabIndex = 9
        Me.Btn_Generer.Text = "SD card generation"
        Me.Btn_Generer.UseVisualStyleBackColor = False
        '
        'BT_Dest
        '
        Me.BT_Dest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BT_Dest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BT_Dest.Location = New System.Drawing.Point(248, 19)
        Me.BT_Dest.Name = "BT_Dest"
        Me.BT_Dest.Size = New System.Drawing.Size(112, 19)
        Me.BT_Dest.TabIndex = 12
        Me.BT_Dest.Text = "Browse"
        Me.BT_Dest.UseVisualStyleBackColor = True
        '
        'TB_Dest
        '
        Me.TB_Dest.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Dest", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TB_Dest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_Dest.Location = New System.Drawing.Point(6, 19)
        Me.TB_Dest.Name = "TB_Dest"
        Me.TB_Dest.Size = New System.Drawing.Size(138, 20)
        Me.TB_Dest.TabIndex = 10
        Me.TB_Dest.Text = My.MySettings.Default.Dest
        Me.ToolTip1.SetToolTip(Me.TB_Dest, "Directory for the SD card (G:\,...)")
        '
        'TV_Dest
        '
        Me.TV_Dest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TV_Dest.Location = New System.Drawing.Point(6, 45)
        Me.TV_Dest.Name = "TV_Dest"
        Me.TV_Dest.ShowNodeToolTips = True
        Me.TV_Dest.Size = New System.Drawing.Size(354, 247)
        Me.TV_Dest.TabIndex = 13
        '
        'TB_PGM
        '
        Me.TB_PGM.AllowUserToAddRows = False
        Me.TB_PGM.AllowUserToDeleteRows = False
        Me.TB_PGM.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.TB_PGM.DefaultCellStyle = DataGridViewCellStyle1
        Me.TB_PGM.Location = New System.Drawing.Point(6, 60)
        Me.TB_PGM.Name = "TB_PGM"
        Me.TB_PGM.ReadOnly = True
        Me.TB_PGM.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Red
        Me.TB_PGM.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TB_PGM.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.TB_PGM.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.TB_PGM.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.TB_PGM.Size = New System.Drawing.Size(385, 182)
        Me.TB_PGM.TabIndex = 14
        '
        'GroupBoxSource
        '
        Me.GroupBoxSource.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBoxSource.Controls.Add(Me.Bt_Src)
        Me.GroupBoxSource.Controls.Add(Me.TB_Src)
        Me.GroupBoxSource.Controls.Add(Me.Label2)
        Me.GroupBoxSource.Controls.Add(Me.TB_PGM)
        Me.GroupBoxSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSource.Location = New System.Drawing.Point(0, 1)
        Me.GroupBoxSource.Name = "GroupBoxSource"
        Me.GroupBoxSource.Size = New System.Drawing.Size(400, 321)
        Me.GroupBoxSource.TabIndex = 15
        Me.GroupBoxSource.TabStop = False
        Me.GroupBoxSource.Text = "Source"
        '
        'GroupBoxDest
        '
        Me.GroupBoxDest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxDest.BackColor = System.Drawing.Color.Aqua
        Me.GroupBoxDest.Controls.Add(Me.TV_Dest)
        Me.GroupBoxDest.Controls.Add(Me.RadioButton2)
        Me.GroupBoxDest.Controls.Add(Me.RadioButton1)
        Me.GroupBoxDest.Controls.Add(Me.BT_Dest)
        Me.GroupBoxDest.Controls.Add(Me.TB_Dest)
        Me.GroupBoxDest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxDest.Location = New System.Drawing.Point(528, 1)
        Me.GroupBoxDest.Name = "GroupBoxDest"
        Me.GroupBoxDest.Size = New System.Drawing.Size(366, 321)
        Me.GroupBoxDest.TabIndex = 16
        Me.GroupBoxDest.TabStop = False
        Me.GroupBoxDest.Text = "Dest"
        '
        'GroupBoxParam
        '
        Me.GroupBoxParam.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupBoxParam.Controls.Add(Me.CB_NRT)
        Me.GroupBoxParam.Controls.Add(Me.CB_WIFI)
        Me.GroupBoxParam.Controls.Add(Me.TB_URL)
        Me.GroupBoxParam.Controls.Add(Me.TB_IP)
        Me.GroupBoxParam.Controls.Add(Me.TB_PW)
        Me.GroupBoxParam.Controls.Add(Me.TB_SSID)
        Me.GroupBoxParam.Controls.Add(Me.RadioButton3)
        Me.GroupBoxParam.Controls.Add(Me.RadioButton1T)
        Me.GroupBoxParam.Controls.Add(Me.Label6)
        Me.GroupBoxParam.Controls.Add(Me.Label5)
        Me.GroupBoxParam.Controls.Add(Me.Label4)
        Me.GroupBoxParam.Controls.Add(Me.Label3)
        Me.GroupBoxParam.Controls.Add(Me.Label1)
        Me.GroupBoxParam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxParam.Location = New System.Drawing.Point(400, 1)
        Me.GroupBoxParam.Name = "GroupBoxParam"
        Me.GroupBoxParam.Size = New System.Drawing.Size(128, 321)
        Me.GroupBoxParam.TabIndex = 17
        Me.GroupBoxParam.TabStop = False
        Me.GroupBoxParam.Text = "Params"
        '
        'CB_NRT
        '
        Me.CB_NRT.AutoSize = True
        Me.CB_NRT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_NRT.Location = New System.Drawing.Point(6, 251)
        Me.CB_NRT.Name = "CB_NRT"
        Me.CB_NRT.Size = New System.Drawing.Size(49, 17)
        Me.CB_NRT.TabIndex = 15
        Me.CB_NRT.Text = "NRT"
        Me.ToolTip1.SetToolTip(Me.CB_NRT, "Will the marks be sent one by one to the server ?")
        Me.CB_NRT.UseVisualStyleBackColor = True
        '
        'CB_WIFI
        '
        Me.CB_WIFI.AutoSize = True
        Me.CB_WIFI.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CB_WIFI.Location = New System.Drawing.Point(6, 228)
        Me.CB_WIFI.Name = "CB_WIFI"
        Me.CB_WIFI.Size = New System.Drawing.Size(49, 17)
        Me.CB_WIFI.TabIndex = 14
        Me.CB_WIFI.Text = "WIFI"
        Me.ToolTip1.SetToolTip(Me.CB_WIFI, "Will WIFI be used ?")
        Me.CB_WIFI.UseVisualStyleBackColor = True
        '
        'TB_URL
        '
        Me.TB_URL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_URL.Location = New System.Drawing.Point(25, 199)
        Me.TB_URL.Name = "TB_URL"
        Me.TB_URL.Size = New System.Drawing.Size(97, 20)
        Me.TB_URL.TabIndex = 13
        Me.TB_URL.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_URL, "Enter the URL of the server (same as the IP)")
        '
        'TB_IP
        '
        Me.TB_IP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_IP.Location = New System.Drawing.Point(25, 157)
        Me.TB_IP.Name = "TB_IP"
        Me.TB_IP.Size = New System.Drawing.Size(97, 20)
        Me.TB_IP.TabIndex = 12
        Me.TB_IP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_IP, "Enter the IP adress of the server")
        '
        'TB_PW
        '
        Me.TB_PW.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_PW.Location = New System.Drawing.Point(25, 115)
        Me.TB_PW.Name = "TB_PW"
        Me.TB_PW.Size = New System.Drawing.Size(97, 20)
        Me.TB_PW.TabIndex = 11
        Me.TB_PW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_PW, "Enter the password for the WIFI access point")
        '
        'TB_SSID
        '
        Me.TB_SSID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB_SSID.Location = New System.Drawing.Point(25, 73)
        Me.TB_SSID.Name = "TB_SSID"
        Me.TB_SSID.Size = New System.Drawing.Size(97, 20)
        Me.TB_SSID.TabIndex = 10
        Me.TB_SSID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TB_SSID, "Enter the SSID of the WIFI Access Point")
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.Location = New System.Drawing.Point(68, 33)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Text = "2"
        Me.ToolTip1.SetToolTip(Me.RadioButton3, "Number of tickets printed at the end of the flight ?")
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton1T
        '
        Me.RadioButton1T.AutoSize = True
        Me.RadioButton1T.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1T.Location = New System.Drawing.Point(25, 33)
        Me.RadioButton1T.Name = "RadioButton1T"
        Me.RadioButton1T.Size = New System.Drawing.Size(31, 17)
        Me.RadioButton1T.TabIndex = 8
        Me.RadioButton1T.TabStop = True
        Me.RadioButton1T.Text = "1"
        Me.ToolTip1.SetToolTip(Me.RadioButton1T, "Number of tickets printed at the end of the flight ?")
        Me.RadioButton1T.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 186)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "URL server"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(49, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "IP server"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "PW"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SSID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nb of tickets"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(891, 361)
        Me.Controls.Add(Me.GroupBoxParam)
        Me.Controls.Add(Me.GroupBoxDest)
        Me.Controls.Add(Me.GroupBoxSource)
        Me.Controls.Add(Me.Btn_Generer)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "Rep", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "Location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.Location
        Me.MinimumSize = New System.Drawing.Size(800, 360)
        Me.Name = "Form1"
        Me.Text = My.MySettings.Default.Rep
        CType(Me.TB_PGM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSource.ResumeLayout(False)
        Me.GroupBoxSource.PerformLayout()
        Me.GroupBoxDest.ResumeLayout(False)
        Me.GroupBoxDest.PerformLayout()
        Me.GroupBoxParam.ResumeLayout(False)
        Me.GroupBoxParam.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TB_Src As TextBox
    Friend WithEvents Bt_Src As Button
    Friend WithEvents FolderBrowserDialog_Rep As FolderBrowserDialog
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Btn_Generer As Button
    Friend WithEvents BT_Dest As Button
    Friend WithEvents TB_Dest As TextBox
    Friend WithEvents FolderBrowserDialog_Dest As FolderBrowserDialog
    Friend WithEvents TV_Dest As TreeView
    Friend WithEvents TB_PGM As DataGridView
    Friend WithEvents GroupBoxSource As GroupBox
    Friend WithEvents GroupBoxDest As GroupBox
    Friend WithEvents GroupBoxParam As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton1T As RadioButton
    Friend WithEvents CB_NRT As CheckBox
    Friend WithEvents CB_WIFI As CheckBox
    Friend WithEvents TB_URL As TextBox
    Friend WithEvents TB_IP As TextBox
    Friend WithEvents TB_PW As TextBox
    Friend WithEvents TB_SSID As TextBox
    Friend WithEvents ToolTip1 As ToolTip
End Class
