<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTrialReminder
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If components IsNot Nothing Then
                    components.Dispose()
                End If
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmTrialReminder))
        Me.Button_BuyNow = New System.Windows.Forms.Button()
        Me.Button_Activate = New System.Windows.Forms.Button()
        Me.Button_Continue = New System.Windows.Forms.Button()
        Me.Label_1 = New System.Windows.Forms.Label()
        Me.Label_2 = New System.Windows.Forms.Label()
        Me.Label_3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox_Check2 = New System.Windows.Forms.PictureBox()
        Me.Label_Feature_3 = New System.Windows.Forms.Label()
        Me.PictureBox_Check1 = New System.Windows.Forms.PictureBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label_Feature_2 = New System.Windows.Forms.Label()
        Me.PictureBox_Check0 = New System.Windows.Forms.PictureBox()
        Me.Label_Feature_1 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox_Box = New System.Windows.Forms.PictureBox()
        Me.Label_MainFeature = New System.Windows.Forms.Label()
        Me.Label_Trial = New System.Windows.Forms.Label()
        Me.Label_Activated = New System.Windows.Forms.Label()
        Me.PictureBox_Check4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Check3 = New System.Windows.Forms.PictureBox()
        Me.Label_Feature_4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label_Feature_5 = New System.Windows.Forms.Label()
        Me.Label_Feature_6 = New System.Windows.Forms.Label()
        Me.PictureBox_Check6 = New System.Windows.Forms.PictureBox()
        Me.Label_Feature_7 = New System.Windows.Forms.Label()
        Me.PictureBox_Check5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Cross2 = New System.Windows.Forms.PictureBox()
        Me.Label_Feature_8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox_Check2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Check5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Cross2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button_BuyNow
        '
        Me.Button_BuyNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_BuyNow.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_BuyNow.Cursor = System.Windows.Forms.Cursors.Default
        Me.Button_BuyNow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_BuyNow.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Button_BuyNow.ForeColor = System.Drawing.Color.White
        Me.Button_BuyNow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_BuyNow.Location = New System.Drawing.Point(367, 401)
        Me.Button_BuyNow.Name = "Button_BuyNow"
        Me.Button_BuyNow.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_BuyNow.Size = New System.Drawing.Size(160, 37)
        Me.Button_BuyNow.TabIndex = 1
        Me.Button_BuyNow.Text = "Buy Now!"
        Me.Button_BuyNow.UseVisualStyleBackColor = False
        '
        'Button_Activate
        '
        Me.Button_Activate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Activate.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_Activate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Activate.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Button_Activate.ForeColor = System.Drawing.Color.White
        Me.Button_Activate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Activate.Location = New System.Drawing.Point(534, 401)
        Me.Button_Activate.Name = "Button_Activate"
        Me.Button_Activate.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Activate.Size = New System.Drawing.Size(160, 37)
        Me.Button_Activate.TabIndex = 0
        Me.Button_Activate.Text = "Activate"
        Me.Button_Activate.UseVisualStyleBackColor = False
        '
        'Button_Continue
        '
        Me.Button_Continue.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button_Continue.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button_Continue.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Continue.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Button_Continue.ForeColor = System.Drawing.Color.White
        Me.Button_Continue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Continue.Location = New System.Drawing.Point(15, 401)
        Me.Button_Continue.Name = "Button_Continue"
        Me.Button_Continue.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Button_Continue.Size = New System.Drawing.Size(160, 37)
        Me.Button_Continue.TabIndex = 2
        Me.Button_Continue.Text = "Continue"
        Me.Button_Continue.UseVisualStyleBackColor = False
        '
        'Label_1
        '
        Me.Label_1.Font = New System.Drawing.Font("Arial", 11.25!)
        Me.Label_1.Location = New System.Drawing.Point(140, 33)
        Me.Label_1.Name = "Label_1"
        Me.Label_1.Size = New System.Drawing.Size(310, 20)
        Me.Label_1.TabIndex = 4
        Me.Label_1.Text = "You are using an unactivated version:"
        '
        'Label_2
        '
        Me.Label_2.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.Label_2.ForeColor = System.Drawing.Color.Red
        Me.Label_2.Location = New System.Drawing.Point(140, 56)
        Me.Label_2.Name = "Label_2"
        Me.Label_2.Size = New System.Drawing.Size(501, 28)
        Me.Label_2.TabIndex = 6
        Me.Label_2.Text = "At most 30% of every file will be converted."
        '
        'Label_3
        '
        Me.Label_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.Label_3.Location = New System.Drawing.Point(140, 100)
        Me.Label_3.Name = "Label_3"
        Me.Label_3.Size = New System.Drawing.Size(409, 30)
        Me.Label_3.TabIndex = 7
        Me.Label_3.Text = "Benefits for activated users include:"
        Me.Label_3.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check2, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check1, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check0, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label5, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label11, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label12, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check3, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check6, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check5, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Cross2, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox2, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox_Check4, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label_Feature_8, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 1, 4)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(16, 153)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 8
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50211!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.50328!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.4991!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(676, 234)
        Me.TableLayoutPanel1.TabIndex = 16
        '
        'PictureBox_Check2
        '
        Me.PictureBox_Check2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check2.Image = CType(resources.GetObject("PictureBox_Check2.Image"), System.Drawing.Image)
        Me.PictureBox_Check2.Location = New System.Drawing.Point(576, 62)
        Me.PictureBox_Check2.Name = "PictureBox_Check2"
        Me.PictureBox_Check2.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check2.TabIndex = 23
        Me.PictureBox_Check2.TabStop = False
        '
        'Label_Feature_3
        '
        Me.Label_Feature_3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_3.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_3.Location = New System.Drawing.Point(4, 59)
        Me.Label_Feature_3.Name = "Label_Feature_3"
        Me.Label_Feature_3.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_3.TabIndex = 22
        Me.Label_Feature_3.Text = "Record music, voices, and other audio sources."
        Me.Label_Feature_3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Check1
        '
        Me.PictureBox_Check1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check1.Image = My.Resources.Resources.trial_check
        Me.PictureBox_Check1.Location = New System.Drawing.Point(576, 33)
        Me.PictureBox_Check1.Name = "PictureBox_Check1"
        Me.PictureBox_Check1.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check1.TabIndex = 16
        Me.PictureBox_Check1.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Location = New System.Drawing.Point(475, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(94, 28)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Activated"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Feature_2
        '
        Me.Label_Feature_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_2.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_2.Location = New System.Drawing.Point(4, 30)
        Me.Label_Feature_2.Name = "Label_Feature_2"
        Me.Label_Feature_2.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_2.TabIndex = 14
        Me.Label_Feature_2.Text = "Download Videos From 1000+ Online Video Sites"
        Me.Label_Feature_2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Check0
        '
        Me.PictureBox_Check0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check0.Image = My.Resources.Resources.trial_check
        Me.PictureBox_Check0.Location = New System.Drawing.Point(576, 4)
        Me.PictureBox_Check0.Name = "PictureBox_Check0"
        Me.PictureBox_Check0.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check0.TabIndex = 13
        Me.PictureBox_Check0.TabStop = False
        '
        'Label_Feature_1
        '
        Me.Label_Feature_1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_1.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_1.Location = New System.Drawing.Point(4, 1)
        Me.Label_Feature_1.Name = "Label_Feature_1"
        Me.Label_Feature_1.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_1.TabIndex = 9
        Me.Label_Feature_1.Text = "Convert Audio Between Popular Formats"
        Me.Label_Feature_1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Location = New System.Drawing.Point(475, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(94, 28)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Activated"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Box
        '
        Me.PictureBox_Box.Image = My.Resources.Resources.AppIcon2
        Me.PictureBox_Box.Location = New System.Drawing.Point(19, 10)
        Me.PictureBox_Box.Name = "PictureBox_Box"
        Me.PictureBox_Box.Size = New System.Drawing.Size(96, 96)
        Me.PictureBox_Box.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Box.TabIndex = 0
        Me.PictureBox_Box.TabStop = False
        '
        'Label_MainFeature
        '
        Me.Label_MainFeature.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label_MainFeature.AutoSize = True
        Me.Label_MainFeature.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label_MainFeature.Location = New System.Drawing.Point(13, 130)
        Me.Label_MainFeature.Name = "Label_MainFeature"
        Me.Label_MainFeature.Size = New System.Drawing.Size(89, 17)
        Me.Label_MainFeature.TabIndex = 17
        Me.Label_MainFeature.Text = "Main Feature:"
        '
        'Label_Trial
        '
        Me.Label_Trial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Trial.AutoEllipsis = True
        Me.Label_Trial.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label_Trial.Location = New System.Drawing.Point(483, 130)
        Me.Label_Trial.Name = "Label_Trial"
        Me.Label_Trial.Size = New System.Drawing.Size(107, 17)
        Me.Label_Trial.TabIndex = 18
        Me.Label_Trial.Text = "Unactivated"
        Me.Label_Trial.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label_Activated
        '
        Me.Label_Activated.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Activated.AutoEllipsis = True
        Me.Label_Activated.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label_Activated.Location = New System.Drawing.Point(594, 130)
        Me.Label_Activated.Name = "Label_Activated"
        Me.Label_Activated.Size = New System.Drawing.Size(93, 17)
        Me.Label_Activated.TabIndex = 19
        Me.Label_Activated.Text = "Activated"
        Me.Label_Activated.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox_Check4
        '
        Me.PictureBox_Check4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check4.Image = CType(resources.GetObject("PictureBox_Check4.Image"), System.Drawing.Image)
        Me.PictureBox_Check4.Location = New System.Drawing.Point(576, 120)
        Me.PictureBox_Check4.Name = "PictureBox_Check4"
        Me.PictureBox_Check4.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check4.TabIndex = 27
        Me.PictureBox_Check4.TabStop = False
        '
        'PictureBox_Check3
        '
        Me.PictureBox_Check3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check3.Image = CType(resources.GetObject("PictureBox_Check3.Image"), System.Drawing.Image)
        Me.PictureBox_Check3.Location = New System.Drawing.Point(576, 91)
        Me.PictureBox_Check3.Name = "PictureBox_Check3"
        Me.PictureBox_Check3.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check3.TabIndex = 25
        Me.PictureBox_Check3.TabStop = False
        '
        'Label_Feature_4
        '
        Me.Label_Feature_4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_4.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_4.Location = New System.Drawing.Point(4, 88)
        Me.Label_Feature_4.Name = "Label_Feature_4"
        Me.Label_Feature_4.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_4.TabIndex = 24
        Me.Label_Feature_4.Text = "Extract Audio From Unprotected DVDs and Videos"
        Me.Label_Feature_4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Location = New System.Drawing.Point(475, 88)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 28)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "Activated"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label12.Location = New System.Drawing.Point(475, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 28)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Activated"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Feature_5
        '
        Me.Label_Feature_5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_5.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_5.Location = New System.Drawing.Point(4, 117)
        Me.Label_Feature_5.Name = "Label_Feature_5"
        Me.Label_Feature_5.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_5.TabIndex = 35
        Me.Label_Feature_5.Text = "Burn Audio CDs For CD Players And Music Centers"
        Me.Label_Feature_5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Feature_6
        '
        Me.Label_Feature_6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_6.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_6.Location = New System.Drawing.Point(4, 146)
        Me.Label_Feature_6.Name = "Label_Feature_6"
        Me.Label_Feature_6.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_6.TabIndex = 34
        Me.Label_Feature_6.Text = "Rip Unprotected Audio CDs"
        Me.Label_Feature_6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Check6
        '
        Me.PictureBox_Check6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check6.Image = CType(resources.GetObject("PictureBox_Check6.Image"), System.Drawing.Image)
        Me.PictureBox_Check6.Location = New System.Drawing.Point(576, 178)
        Me.PictureBox_Check6.Name = "PictureBox_Check6"
        Me.PictureBox_Check6.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check6.TabIndex = 32
        Me.PictureBox_Check6.TabStop = False
        '
        'Label_Feature_7
        '
        Me.Label_Feature_7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_7.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_7.Location = New System.Drawing.Point(4, 175)
        Me.Label_Feature_7.Name = "Label_Feature_7"
        Me.Label_Feature_7.Size = New System.Drawing.Size(464, 28)
        Me.Label_Feature_7.TabIndex = 29
        Me.Label_Feature_7.Text = "Convert File With High Speed Conversion"
        Me.Label_Feature_7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox_Check5
        '
        Me.PictureBox_Check5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Check5.Image = CType(resources.GetObject("PictureBox_Check5.Image"), System.Drawing.Image)
        Me.PictureBox_Check5.Location = New System.Drawing.Point(576, 149)
        Me.PictureBox_Check5.Name = "PictureBox_Check5"
        Me.PictureBox_Check5.Size = New System.Drawing.Size(96, 22)
        Me.PictureBox_Check5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Check5.TabIndex = 28
        Me.PictureBox_Check5.TabStop = False
        '
        'PictureBox_Cross2
        '
        Me.PictureBox_Cross2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Cross2.Image = My.Resources.Resources.trial_cross
        Me.PictureBox_Cross2.Location = New System.Drawing.Point(475, 178)
        Me.PictureBox_Cross2.Name = "PictureBox_Cross2"
        Me.PictureBox_Cross2.Size = New System.Drawing.Size(94, 22)
        Me.PictureBox_Cross2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox_Cross2.TabIndex = 38
        Me.PictureBox_Cross2.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(576, 207)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(96, 23)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 43
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.trial_cross
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(475, 207)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(94, 23)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 42
        Me.PictureBox1.TabStop = False
        '
        'Label_Feature_8
        '
        Me.Label_Feature_8.AutoSize = True
        Me.Label_Feature_8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label_Feature_8.Font = New System.Drawing.Font("Arial", 9.75!)
        Me.Label_Feature_8.Location = New System.Drawing.Point(4, 204)
        Me.Label_Feature_8.Name = "Label_Feature_8"
        Me.Label_Feature_8.Size = New System.Drawing.Size(464, 29)
        Me.Label_Feature_8.TabIndex = 40
        Me.Label_Feature_8.Text = "Free Technical Support"
        Me.Label_Feature_8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(475, 146)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 28)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Activated"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(475, 117)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 28)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "Activated"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmTrialReminder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(709, 453)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label_Activated)
        Me.Controls.Add(Me.Label_Trial)
        Me.Controls.Add(Me.Label_MainFeature)
        Me.Controls.Add(Me.PictureBox_Box)
        Me.Controls.Add(Me.Button_Activate)
        Me.Controls.Add(Me.Button_BuyNow)
        Me.Controls.Add(Me.Button_Continue)
        Me.Controls.Add(Me.Label_1)
        Me.Controls.Add(Me.Label_3)
        Me.Controls.Add(Me.Label_2)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTrialReminder"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reminder"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.PictureBox_Check2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Check5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Cross2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Box As PictureBox
    Friend WithEvents Button_BuyNow As Button
    Friend WithEvents Button_Activate As Button
    Friend WithEvents Button_Continue As Button
    Friend WithEvents Label_1 As Label
    Friend WithEvents Label_2 As Label
    Friend WithEvents Label_3 As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents PictureBox_Check1 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label_Feature_2 As Label
    Friend WithEvents PictureBox_Check0 As PictureBox
    Friend WithEvents Label_Feature_1 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label_MainFeature As Label
    Friend WithEvents Label_Trial As Label
    Friend WithEvents Label_Activated As Label
    Friend WithEvents PictureBox_Check4 As PictureBox
    Friend WithEvents PictureBox_Check3 As PictureBox
    Friend WithEvents Label_Feature_4 As Label
    Friend WithEvents PictureBox_Check2 As PictureBox
    Friend WithEvents Label_Feature_3 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label_Feature_5 As Label
    Friend WithEvents Label_Feature_6 As Label
    Friend WithEvents PictureBox_Check6 As PictureBox
    Friend WithEvents Label_Feature_7 As Label
    Friend WithEvents PictureBox_Check5 As PictureBox
    Friend WithEvents PictureBox_Cross2 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label_Feature_8 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
End Class
