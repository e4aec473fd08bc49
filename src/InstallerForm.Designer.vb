<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallerForm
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InstallerForm))
        Me.LabelCrystalReport = New DevComponents.DotNetBar.LabelX()
        Me.ProgressSqlServer = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.ProgressCrystal = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.ProgressAlfaOne = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.ProgressDotNet = New DevComponents.DotNetBar.Controls.CircularProgress()
        Me.LabelDotNetTick = New DevComponents.DotNetBar.LabelX()
        Me.LabelAlfaOne = New DevComponents.DotNetBar.LabelX()
        Me.LabelSqlServer = New DevComponents.DotNetBar.LabelX()
        Me.LabelDotNet = New DevComponents.DotNetBar.LabelX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelSqlServerTick = New DevComponents.DotNetBar.LabelX()
        Me.LabelCrystalTick = New DevComponents.DotNetBar.LabelX()
        Me.LabelAlfaOneTick = New DevComponents.DotNetBar.LabelX()
        Me.LabelAlfaOneDownload = New DevComponents.DotNetBar.LabelX()
        Me.LabelCrystalDownload = New DevComponents.DotNetBar.LabelX()
        Me.LabelSqlServerDownload = New DevComponents.DotNetBar.LabelX()
        Me.LabelDotNetDownload = New DevComponents.DotNetBar.LabelX()
        Me.LabelCompany = New DevComponents.DotNetBar.LabelX()
        Me.ButtonRefresh = New DevComponents.DotNetBar.ButtonX()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StyleManager1 = New DevComponents.DotNetBar.StyleManager(Me.components)
        Me.SuperTooltip1 = New DevComponents.DotNetBar.SuperTooltip()
        Me.ButtonAlfaOneUninstall = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonCrystalUninstall = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonAppVariant = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonServer = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonApp = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonAppServer = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonFuel = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonHousing = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonDesign = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonInnovation = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSignode = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonBAPL = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonFolder = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSqlVersion = New DevComponents.DotNetBar.ButtonX()
        Me.ButtonSql2014 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSql2017 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSql2019 = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSql2017Online = New DevComponents.DotNetBar.ButtonItem()
        Me.ButtonSql2019Online = New DevComponents.DotNetBar.ButtonItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.GroupPanel1 = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LabelWeb48 = New DevComponents.DotNetBar.LabelX()
        Me.LabelSql2017 = New DevComponents.DotNetBar.LabelX()
        Me.LabelWebsite = New DevComponents.DotNetBar.LabelX()
        Me.ButtonCourier = New DevComponents.DotNetBar.ButtonItem()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelCrystalReport
        '
        Me.LabelCrystalReport.AutoSize = True
        Me.LabelCrystalReport.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelCrystalReport.Enabled = False
        Me.LabelCrystalReport.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCrystalReport.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelCrystalReport.ImageTextSpacing = 5
        Me.LabelCrystalReport.Location = New System.Drawing.Point(58, 135)
        Me.LabelCrystalReport.Name = "LabelCrystalReport"
        Me.LabelCrystalReport.Size = New System.Drawing.Size(181, 18)
        Me.LabelCrystalReport.TabIndex = 13
        Me.LabelCrystalReport.Text = "Crystal Reports Runtime"
        '
        'ProgressSqlServer
        '
        Me.ProgressSqlServer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressSqlServer.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgressSqlServer.Location = New System.Drawing.Point(422, 75)
        Me.ProgressSqlServer.Name = "ProgressSqlServer"
        Me.ProgressSqlServer.ProgressBarType = CType(3, DevComponents.DotNetBar.eCircularProgressType)
        Me.ProgressSqlServer.ProgressColor = System.Drawing.Color.Coral
        Me.ProgressSqlServer.ProgressTextFormat = "{0}"
        Me.ProgressSqlServer.ProgressTextVisible = True
        Me.ProgressSqlServer.Size = New System.Drawing.Size(40, 40)
        Me.ProgressSqlServer.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ProgressSqlServer.TabIndex = 5
        Me.ProgressSqlServer.TabStop = False
        Me.ProgressSqlServer.Visible = False
        '
        'ProgressCrystal
        '
        Me.ProgressCrystal.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressCrystal.Enabled = False
        Me.ProgressCrystal.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.ProgressCrystal.Location = New System.Drawing.Point(422, 135)
        Me.ProgressCrystal.Name = "ProgressCrystal"
        Me.ProgressCrystal.ProgressBarType = CType(3, DevComponents.DotNetBar.eCircularProgressType)
        Me.ProgressCrystal.ProgressColor = System.Drawing.Color.SeaGreen
        Me.ProgressCrystal.ProgressTextFormat = "{0}"
        Me.ProgressCrystal.ProgressTextVisible = True
        Me.ProgressCrystal.Size = New System.Drawing.Size(40, 40)
        Me.ProgressCrystal.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ProgressCrystal.TabIndex = 11
        Me.ProgressCrystal.TabStop = False
        Me.ProgressCrystal.Visible = False
        '
        'ProgressAlfaOne
        '
        Me.ProgressAlfaOne.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressAlfaOne.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.ProgressAlfaOne.Location = New System.Drawing.Point(422, 195)
        Me.ProgressAlfaOne.Name = "ProgressAlfaOne"
        Me.ProgressAlfaOne.ProgressBarType = CType(3, DevComponents.DotNetBar.eCircularProgressType)
        Me.ProgressAlfaOne.ProgressColor = System.Drawing.Color.DodgerBlue
        Me.ProgressAlfaOne.ProgressTextFormat = "{0}"
        Me.ProgressAlfaOne.ProgressTextVisible = True
        Me.ProgressAlfaOne.Size = New System.Drawing.Size(40, 40)
        Me.ProgressAlfaOne.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ProgressAlfaOne.TabIndex = 16
        Me.ProgressAlfaOne.TabStop = False
        Me.ProgressAlfaOne.Visible = False
        '
        'ProgressDotNet
        '
        Me.ProgressDotNet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressDotNet.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.ProgressDotNet.Location = New System.Drawing.Point(422, 15)
        Me.ProgressDotNet.Name = "ProgressDotNet"
        Me.ProgressDotNet.ProgressBarType = CType(3, DevComponents.DotNetBar.eCircularProgressType)
        Me.ProgressDotNet.ProgressColor = System.Drawing.Color.BlueViolet
        Me.ProgressDotNet.ProgressTextFormat = "{0}"
        Me.ProgressDotNet.ProgressTextVisible = True
        Me.ProgressDotNet.Size = New System.Drawing.Size(40, 40)
        Me.ProgressDotNet.Style = DevComponents.DotNetBar.eDotNetBarStyle.OfficeXP
        Me.ProgressDotNet.TabIndex = 0
        Me.ProgressDotNet.TabStop = False
        Me.ProgressDotNet.Visible = False
        '
        'LabelDotNetTick
        '
        Me.LabelDotNetTick.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDotNetTick.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Tick_32
        Me.LabelDotNetTick.Location = New System.Drawing.Point(12, 15)
        Me.LabelDotNetTick.Name = "LabelDotNetTick"
        Me.LabelDotNetTick.Size = New System.Drawing.Size(40, 40)
        Me.LabelDotNetTick.TabIndex = 1
        Me.LabelDotNetTick.Visible = False
        '
        'LabelAlfaOne
        '
        Me.LabelAlfaOne.AutoSize = True
        Me.LabelAlfaOne.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelAlfaOne.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlfaOne.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelAlfaOne.Image = CType(resources.GetObject("LabelAlfaOne.Image"), System.Drawing.Image)
        Me.LabelAlfaOne.ImageTextSpacing = 5
        Me.LabelAlfaOne.Location = New System.Drawing.Point(58, 195)
        Me.LabelAlfaOne.Name = "LabelAlfaOne"
        Me.LabelAlfaOne.Size = New System.Drawing.Size(187, 39)
        Me.LabelAlfaOne.TabIndex = 18
        Me.LabelAlfaOne.Text = "AlfaOne App Server"
        '
        'LabelSqlServer
        '
        Me.LabelSqlServer.AutoSize = True
        Me.LabelSqlServer.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelSqlServer.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSqlServer.ForeColor = System.Drawing.Color.Red
        Me.LabelSqlServer.Image = CType(resources.GetObject("LabelSqlServer.Image"), System.Drawing.Image)
        Me.LabelSqlServer.ImageTextSpacing = 5
        Me.LabelSqlServer.Location = New System.Drawing.Point(58, 75)
        Me.LabelSqlServer.Name = "LabelSqlServer"
        Me.LabelSqlServer.Size = New System.Drawing.Size(253, 39)
        Me.LabelSqlServer.TabIndex = 7
        Me.LabelSqlServer.Text = "Microsoft SQL Server (2014)"
        '
        'LabelDotNet
        '
        Me.LabelDotNet.AutoSize = True
        Me.LabelDotNet.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDotNet.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDotNet.ForeColor = System.Drawing.Color.BlueViolet
        Me.LabelDotNet.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Microsoft_Net_32
        Me.LabelDotNet.ImageTextSpacing = 5
        Me.LabelDotNet.Location = New System.Drawing.Point(58, 15)
        Me.LabelDotNet.Name = "LabelDotNet"
        Me.LabelDotNet.Size = New System.Drawing.Size(187, 39)
        Me.LabelDotNet.TabIndex = 2
        Me.LabelDotNet.Text = "Dot Net Framework"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 93)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(500, 269)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'LabelSqlServerTick
        '
        Me.LabelSqlServerTick.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelSqlServerTick.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Tick_32
        Me.LabelSqlServerTick.Location = New System.Drawing.Point(12, 75)
        Me.LabelSqlServerTick.Name = "LabelSqlServerTick"
        Me.LabelSqlServerTick.Size = New System.Drawing.Size(40, 40)
        Me.LabelSqlServerTick.TabIndex = 6
        Me.LabelSqlServerTick.Visible = False
        '
        'LabelCrystalTick
        '
        Me.LabelCrystalTick.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelCrystalTick.Enabled = False
        Me.LabelCrystalTick.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Tick_32
        Me.LabelCrystalTick.Location = New System.Drawing.Point(12, 135)
        Me.LabelCrystalTick.Name = "LabelCrystalTick"
        Me.LabelCrystalTick.Size = New System.Drawing.Size(40, 40)
        Me.LabelCrystalTick.TabIndex = 12
        Me.LabelCrystalTick.Visible = False
        '
        'LabelAlfaOneTick
        '
        Me.LabelAlfaOneTick.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelAlfaOneTick.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Tick_32
        Me.LabelAlfaOneTick.Location = New System.Drawing.Point(12, 195)
        Me.LabelAlfaOneTick.Name = "LabelAlfaOneTick"
        Me.LabelAlfaOneTick.Size = New System.Drawing.Size(40, 40)
        Me.LabelAlfaOneTick.TabIndex = 17
        Me.LabelAlfaOneTick.Visible = False
        '
        'LabelAlfaOneDownload
        '
        Me.LabelAlfaOneDownload.AutoSize = True
        Me.LabelAlfaOneDownload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelAlfaOneDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAlfaOneDownload.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAlfaOneDownload.ForeColor = System.Drawing.Color.DodgerBlue
        Me.LabelAlfaOneDownload.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Download_Blue_16
        Me.LabelAlfaOneDownload.Location = New System.Drawing.Point(101, 229)
        Me.LabelAlfaOneDownload.Name = "LabelAlfaOneDownload"
        Me.LabelAlfaOneDownload.Size = New System.Drawing.Size(82, 20)
        Me.LabelAlfaOneDownload.TabIndex = 19
        Me.LabelAlfaOneDownload.Text = "Download"
        Me.LabelAlfaOneDownload.Visible = False
        '
        'LabelCrystalDownload
        '
        Me.LabelCrystalDownload.AutoSize = True
        Me.LabelCrystalDownload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelCrystalDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCrystalDownload.Enabled = False
        Me.LabelCrystalDownload.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCrystalDownload.ForeColor = System.Drawing.Color.SeaGreen
        Me.LabelCrystalDownload.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Download_Blue_16
        Me.LabelCrystalDownload.Location = New System.Drawing.Point(101, 169)
        Me.LabelCrystalDownload.Name = "LabelCrystalDownload"
        Me.LabelCrystalDownload.Size = New System.Drawing.Size(82, 20)
        Me.LabelCrystalDownload.TabIndex = 14
        Me.LabelCrystalDownload.Text = "Download"
        Me.LabelCrystalDownload.Visible = False
        '
        'LabelSqlServerDownload
        '
        Me.LabelSqlServerDownload.AutoSize = True
        Me.LabelSqlServerDownload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelSqlServerDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSqlServerDownload.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSqlServerDownload.ForeColor = System.Drawing.Color.Red
        Me.LabelSqlServerDownload.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Download_Blue_16
        Me.LabelSqlServerDownload.Location = New System.Drawing.Point(101, 109)
        Me.LabelSqlServerDownload.Name = "LabelSqlServerDownload"
        Me.LabelSqlServerDownload.Size = New System.Drawing.Size(82, 20)
        Me.LabelSqlServerDownload.TabIndex = 8
        Me.LabelSqlServerDownload.Text = "Download"
        Me.LabelSqlServerDownload.Visible = False
        '
        'LabelDotNetDownload
        '
        Me.LabelDotNetDownload.AutoSize = True
        Me.LabelDotNetDownload.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelDotNetDownload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelDotNetDownload.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDotNetDownload.ForeColor = System.Drawing.Color.BlueViolet
        Me.LabelDotNetDownload.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Download_Blue_16
        Me.LabelDotNetDownload.Location = New System.Drawing.Point(101, 49)
        Me.LabelDotNetDownload.Name = "LabelDotNetDownload"
        Me.LabelDotNetDownload.Size = New System.Drawing.Size(82, 20)
        Me.LabelDotNetDownload.TabIndex = 3
        Me.LabelDotNetDownload.Text = "Download"
        Me.LabelDotNetDownload.Visible = False
        '
        'LabelCompany
        '
        Me.LabelCompany.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCompany.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelCompany.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCompany.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LabelCompany.Font = New System.Drawing.Font("Lucida Sans", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCompany.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelCompany.Location = New System.Drawing.Point(0, 379)
        Me.LabelCompany.Name = "LabelCompany"
        Me.LabelCompany.Size = New System.Drawing.Size(984, 62)
        Me.LabelCompany.TabIndex = 2
        '
        'ButtonRefresh
        '
        Me.ButtonRefresh.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonRefresh.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonRefresh.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonRefresh.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Refresh_Blue_24
        Me.ButtonRefresh.Location = New System.Drawing.Point(720, 392)
        Me.ButtonRefresh.Name = "ButtonRefresh"
        Me.ButtonRefresh.Size = New System.Drawing.Size(37, 37)
        Me.ButtonRefresh.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonRefresh.TabIndex = 4
        Me.ButtonRefresh.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'StyleManager1
        '
        Me.StyleManager1.ManagerStyle = CType(13, DevComponents.DotNetBar.eStyle)
        Me.StyleManager1.MetroColorParameters = New DevComponents.DotNetBar.Metro.ColorTables.MetroColorGeneratorParameters(System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(73, Byte), Integer), CType(CType(38, Byte), Integer)))
        '
        'SuperTooltip1
        '
        Me.SuperTooltip1.DefaultFont = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.SuperTooltip1.DefaultTooltipSettings = New DevComponents.DotNetBar.SuperTooltipInfo("", "", "", Nothing, Nothing, CType(17, DevComponents.DotNetBar.eTooltipColor))
        Me.SuperTooltip1.LicenseKey = "YOUR-DOTNETBAR-LICENSE-KEY"
        Me.SuperTooltip1.TooltipDuration = 3
        '
        'ButtonAlfaOneUninstall
        '
        Me.ButtonAlfaOneUninstall.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonAlfaOneUninstall.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonAlfaOneUninstall.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAlfaOneUninstall.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.WasteBasket_24
        Me.ButtonAlfaOneUninstall.Location = New System.Drawing.Point(410, 210)
        Me.ButtonAlfaOneUninstall.Name = "ButtonAlfaOneUninstall"
        Me.ButtonAlfaOneUninstall.Size = New System.Drawing.Size(37, 37)
        Me.ButtonAlfaOneUninstall.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonAlfaOneUninstall, New DevComponents.DotNetBar.SuperTooltipInfo("Uninstall", "", "Uninstall <u>AlfaOne Application</u>.", Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.WasteBasket_32, Nothing, CType(17, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(245, 0)))
        Me.ButtonAlfaOneUninstall.TabIndex = 20
        Me.ButtonAlfaOneUninstall.TabStop = False
        Me.ButtonAlfaOneUninstall.Visible = False
        '
        'ButtonCrystalUninstall
        '
        Me.ButtonCrystalUninstall.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonCrystalUninstall.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonCrystalUninstall.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCrystalUninstall.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.WasteBasket_24
        Me.ButtonCrystalUninstall.Location = New System.Drawing.Point(410, 150)
        Me.ButtonCrystalUninstall.Name = "ButtonCrystalUninstall"
        Me.ButtonCrystalUninstall.Size = New System.Drawing.Size(37, 37)
        Me.ButtonCrystalUninstall.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.SuperTooltip1.SetSuperTooltip(Me.ButtonCrystalUninstall, New DevComponents.DotNetBar.SuperTooltipInfo("Uninstall", "", "Uninstall <u>Crystal Reports Application</u>.", Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.WasteBasket_32, Nothing, CType(17, DevComponents.DotNetBar.eTooltipColor), True, False, New System.Drawing.Size(300, 0)))
        Me.ButtonCrystalUninstall.TabIndex = 15
        Me.ButtonCrystalUninstall.TabStop = False
        Me.ButtonCrystalUninstall.Visible = False
        '
        'ButtonAppVariant
        '
        Me.ButtonAppVariant.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonAppVariant.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAppVariant.AutoExpandOnClick = True
        Me.ButtonAppVariant.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonAppVariant.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAppVariant.Location = New System.Drawing.Point(763, 392)
        Me.ButtonAppVariant.Name = "ButtonAppVariant"
        Me.ButtonAppVariant.PopupSide = DevComponents.DotNetBar.ePopupSide.Top
        Me.ButtonAppVariant.Size = New System.Drawing.Size(202, 37)
        Me.ButtonAppVariant.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonAppVariant.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonServer, Me.ButtonApp, Me.ButtonAppServer, Me.ButtonFuel, Me.ButtonHousing, Me.ButtonCourier, Me.ButtonDesign, Me.ButtonInnovation, Me.ButtonSignode, Me.ButtonBAPL, Me.ButtonFolder})
        Me.ButtonAppVariant.SubItemsExpandWidth = 20
        Me.ButtonAppVariant.TabIndex = 5
        Me.ButtonAppVariant.TabStop = False
        Me.ButtonAppVariant.Text = "Application"
        '
        'ButtonServer
        '
        Me.ButtonServer.AutoCheckOnClick = True
        Me.ButtonServer.Name = "ButtonServer"
        Me.ButtonServer.OptionGroup = "App"
        Me.ButtonServer.Text = "Server"
        Me.ButtonServer.Visible = False
        '
        'ButtonApp
        '
        Me.ButtonApp.AutoCheckOnClick = True
        Me.ButtonApp.Checked = True
        Me.ButtonApp.Name = "ButtonApp"
        Me.ButtonApp.OptionGroup = "App"
        Me.ButtonApp.Text = "Application"
        '
        'ButtonAppServer
        '
        Me.ButtonAppServer.AutoCheckOnClick = True
        Me.ButtonAppServer.Name = "ButtonAppServer"
        Me.ButtonAppServer.OptionGroup = "App"
        Me.ButtonAppServer.Text = "App Server"
        Me.ButtonAppServer.Visible = False
        '
        'ButtonFuel
        '
        Me.ButtonFuel.AutoCheckOnClick = True
        Me.ButtonFuel.BeginGroup = True
        Me.ButtonFuel.Name = "ButtonFuel"
        Me.ButtonFuel.OptionGroup = "App"
        Me.ButtonFuel.Text = "Fuel Station"
        '
        'ButtonHousing
        '
        Me.ButtonHousing.AutoCheckOnClick = True
        Me.ButtonHousing.Name = "ButtonHousing"
        Me.ButtonHousing.OptionGroup = "App"
        Me.ButtonHousing.Text = "Housing Society"
        '
        'ButtonDesign
        '
        Me.ButtonDesign.AutoCheckOnClick = True
        Me.ButtonDesign.BeginGroup = True
        Me.ButtonDesign.Name = "ButtonDesign"
        Me.ButtonDesign.OptionGroup = "App"
        Me.ButtonDesign.Text = "Design"
        '
        'ButtonInnovation
        '
        Me.ButtonInnovation.AutoCheckOnClick = True
        Me.ButtonInnovation.Name = "ButtonInnovation"
        Me.ButtonInnovation.OptionGroup = "App"
        Me.ButtonInnovation.Text = "Innovation"
        '
        'ButtonSignode
        '
        Me.ButtonSignode.AutoCheckOnClick = True
        Me.ButtonSignode.Name = "ButtonSignode"
        Me.ButtonSignode.OptionGroup = "App"
        Me.ButtonSignode.Text = "Signode"
        '
        'ButtonBAPL
        '
        Me.ButtonBAPL.AutoCheckOnClick = True
        Me.ButtonBAPL.Name = "ButtonBAPL"
        Me.ButtonBAPL.OptionGroup = "App"
        Me.ButtonBAPL.Text = "BAPL"
        '
        'ButtonFolder
        '
        Me.ButtonFolder.BeginGroup = True
        Me.ButtonFolder.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Folder_Yellow_Win11_16
        Me.ButtonFolder.Name = "ButtonFolder"
        Me.ButtonFolder.Text = "Open Folder"
        '
        'ButtonSqlVersion
        '
        Me.ButtonSqlVersion.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.ButtonSqlVersion.AutoExpandOnClick = True
        Me.ButtonSqlVersion.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.ButtonSqlVersion.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSqlVersion.Location = New System.Drawing.Point(-3, 91)
        Me.ButtonSqlVersion.Name = "ButtonSqlVersion"
        Me.ButtonSqlVersion.Size = New System.Drawing.Size(66, 23)
        Me.ButtonSqlVersion.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ButtonSqlVersion.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.ButtonSql2014, Me.ButtonSql2017, Me.ButtonSql2019, Me.ButtonSql2017Online, Me.ButtonSql2019Online})
        Me.ButtonSqlVersion.TabIndex = 10
        Me.ButtonSqlVersion.TabStop = False
        Me.ButtonSqlVersion.Text = "Links"
        Me.ButtonSqlVersion.Visible = False
        '
        'ButtonSql2014
        '
        Me.ButtonSql2014.AutoCheckOnClick = True
        Me.ButtonSql2014.Checked = True
        Me.ButtonSql2014.Name = "ButtonSql2014"
        Me.ButtonSql2014.OptionGroup = "App"
        Me.ButtonSql2014.Text = "2014"
        Me.ButtonSql2014.Visible = False
        '
        'ButtonSql2017
        '
        Me.ButtonSql2017.AutoCheckOnClick = True
        Me.ButtonSql2017.Name = "ButtonSql2017"
        Me.ButtonSql2017.OptionGroup = "App"
        Me.ButtonSql2017.Text = "2017"
        Me.ButtonSql2017.Visible = False
        '
        'ButtonSql2019
        '
        Me.ButtonSql2019.AutoCheckOnClick = True
        Me.ButtonSql2019.Name = "ButtonSql2019"
        Me.ButtonSql2019.OptionGroup = "App"
        Me.ButtonSql2019.Text = "2019"
        Me.ButtonSql2019.Visible = False
        '
        'ButtonSql2017Online
        '
        Me.ButtonSql2017Online.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Sql_Server_Red_16
        Me.ButtonSql2017Online.Name = "ButtonSql2017Online"
        Me.ButtonSql2017Online.Text = "Sql Server 2017 Link"
        '
        'ButtonSql2019Online
        '
        Me.ButtonSql2019Online.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Sql_Server_Red_16
        Me.ButtonSql2019Online.Name = "ButtonSql2019Online"
        Me.ButtonSql2019Online.Text = "Sql Server 2019 Link"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LabelX3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(984, 76)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelX2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX2.ForeColor = System.Drawing.Color.SteelBlue
        Me.LabelX2.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Sign_Pen_Blue_64
        Me.LabelX2.ImageTextSpacing = 12
        Me.LabelX2.Location = New System.Drawing.Point(658, 4)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(322, 68)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Digitally<br/>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font size='15'>Sign Invoice</font>"
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelX1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LabelX1.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.QR_Code_Black_64
        Me.LabelX1.ImageTextSpacing = 20
        Me.LabelX1.Location = New System.Drawing.Point(331, 4)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(320, 68)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Generate<br/>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font size='15'>E-Invoice</font>"
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelX3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelX3.ForeColor = System.Drawing.Color.DarkGoldenrod
        Me.LabelX3.Image = Global.Ixnemex.AlfaOneInstaller.My.Resources.Resources.Truck_Small_64
        Me.LabelX3.ImageTextSpacing = 20
        Me.LabelX3.Location = New System.Drawing.Point(4, 4)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(320, 68)
        Me.LabelX3.TabIndex = 0
        Me.LabelX3.Text = "Generate<br/>" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "<font size='15'>E-WayBill</font>"
        '
        'GroupPanel1
        '
        Me.GroupPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.GroupPanel1.CanvasColor = System.Drawing.SystemColors.Control
        Me.GroupPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GroupPanel1.Controls.Add(Me.LabelWeb48)
        Me.GroupPanel1.Controls.Add(Me.LabelSql2017)
        Me.GroupPanel1.Controls.Add(Me.LabelAlfaOneDownload)
        Me.GroupPanel1.Controls.Add(Me.LabelCrystalDownload)
        Me.GroupPanel1.Controls.Add(Me.LabelSqlServerDownload)
        Me.GroupPanel1.Controls.Add(Me.LabelDotNetDownload)
        Me.GroupPanel1.Controls.Add(Me.ProgressDotNet)
        Me.GroupPanel1.Controls.Add(Me.LabelDotNet)
        Me.GroupPanel1.Controls.Add(Me.ButtonSqlVersion)
        Me.GroupPanel1.Controls.Add(Me.LabelSqlServer)
        Me.GroupPanel1.Controls.Add(Me.LabelCrystalReport)
        Me.GroupPanel1.Controls.Add(Me.ButtonCrystalUninstall)
        Me.GroupPanel1.Controls.Add(Me.LabelAlfaOne)
        Me.GroupPanel1.Controls.Add(Me.ButtonAlfaOneUninstall)
        Me.GroupPanel1.Controls.Add(Me.ProgressSqlServer)
        Me.GroupPanel1.Controls.Add(Me.ProgressCrystal)
        Me.GroupPanel1.Controls.Add(Me.ProgressAlfaOne)
        Me.GroupPanel1.Controls.Add(Me.LabelDotNetTick)
        Me.GroupPanel1.Controls.Add(Me.LabelSqlServerTick)
        Me.GroupPanel1.Controls.Add(Me.LabelCrystalTick)
        Me.GroupPanel1.Controls.Add(Me.LabelAlfaOneTick)
        Me.GroupPanel1.DisabledBackColor = System.Drawing.Color.Empty
        Me.GroupPanel1.Location = New System.Drawing.Point(515, 93)
        Me.GroupPanel1.Name = "GroupPanel1"
        Me.GroupPanel1.Size = New System.Drawing.Size(455, 261)
        Me.GroupPanel1.Style.BackColor2SchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.GroupPanel1.Style.BackColorGradientAngle = 90
        Me.GroupPanel1.Style.BackColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.GroupPanel1.Style.BorderBottom = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderColor = System.Drawing.Color.Coral
        Me.GroupPanel1.Style.BorderLeft = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderLeftWidth = 1
        Me.GroupPanel1.Style.BorderRight = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.BorderTop = DevComponents.DotNetBar.eStyleBorderType.Solid
        Me.GroupPanel1.Style.CornerDiameter = 4
        Me.GroupPanel1.Style.CornerType = DevComponents.DotNetBar.eCornerType.Rounded
        Me.GroupPanel1.Style.TextAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Center
        Me.GroupPanel1.Style.TextColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.GroupPanel1.Style.TextLineAlignment = DevComponents.DotNetBar.eStyleTextAlignment.Near
        Me.GroupPanel1.StyleMouseDown.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.StyleMouseOver.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.GroupPanel1.TabIndex = 1
        '
        'LabelWeb48
        '
        Me.LabelWeb48.AutoSize = True
        Me.LabelWeb48.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelWeb48.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelWeb48.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelWeb48.ForeColor = System.Drawing.Color.BlueViolet
        Me.LabelWeb48.Location = New System.Drawing.Point(385, 26)
        Me.LabelWeb48.Name = "LabelWeb48"
        Me.LabelWeb48.Size = New System.Drawing.Size(53, 17)
        Me.LabelWeb48.TabIndex = 4
        Me.LabelWeb48.Text = "4.8 Web"
        '
        'LabelSql2017
        '
        Me.LabelSql2017.AutoSize = True
        Me.LabelSql2017.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelSql2017.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelSql2017.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSql2017.ForeColor = System.Drawing.Color.Red
        Me.LabelSql2017.Location = New System.Drawing.Point(385, 87)
        Me.LabelSql2017.Name = "LabelSql2017"
        Me.LabelSql2017.Size = New System.Drawing.Size(62, 17)
        Me.LabelSql2017.TabIndex = 9
        Me.LabelSql2017.Text = "SQL 2017"
        '
        'LabelWebsite
        '
        Me.LabelWebsite.AutoSize = True
        Me.LabelWebsite.BackgroundStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelWebsite.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelWebsite.Font = New System.Drawing.Font("Lucida Sans", 21.75!, System.Drawing.FontStyle.Bold)
        Me.LabelWebsite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LabelWebsite.Location = New System.Drawing.Point(25, 392)
        Me.LabelWebsite.Name = "LabelWebsite"
        Me.LabelWebsite.Size = New System.Drawing.Size(404, 37)
        Me.LabelWebsite.TabIndex = 3
        Me.LabelWebsite.Text = "Ixnemex Software Solution"
        Me.LabelWebsite.TextLineAlignment = System.Drawing.StringAlignment.Near
        '
        'ButtonCourier
        '
        Me.ButtonCourier.AutoCheckOnClick = True
        Me.ButtonCourier.Name = "ButtonCourier"
        Me.ButtonCourier.OptionGroup = "App"
        Me.ButtonCourier.Text = "Courier Service"
        '
        'InstallerForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 441)
        Me.Controls.Add(Me.LabelWebsite)
        Me.Controls.Add(Me.GroupPanel1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.ButtonAppVariant)
        Me.Controls.Add(Me.ButtonRefresh)
        Me.Controls.Add(Me.LabelCompany)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "InstallerForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "AlfaOne Installer"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupPanel1.ResumeLayout(False)
        Me.GroupPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents LabelDotNet As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelSqlServer As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelCrystalReport As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelAlfaOne As DevComponents.DotNetBar.LabelX
    Friend WithEvents ProgressSqlServer As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents ProgressCrystal As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents ProgressAlfaOne As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents ProgressDotNet As DevComponents.DotNetBar.Controls.CircularProgress
    Friend WithEvents LabelDotNetTick As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelSqlServerTick As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelCrystalTick As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelAlfaOneTick As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelAlfaOneDownload As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelCrystalDownload As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelSqlServerDownload As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelDotNetDownload As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelCompany As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonRefresh As DevComponents.DotNetBar.ButtonX
    Friend WithEvents Timer1 As Timer
    Friend WithEvents StyleManager1 As DevComponents.DotNetBar.StyleManager
    Friend WithEvents SuperTooltip1 As DevComponents.DotNetBar.SuperTooltip
    Friend WithEvents ButtonAlfaOneUninstall As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonCrystalUninstall As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonAppVariant As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonAppServer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonHousing As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonFuel As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonDesign As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonInnovation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSqlVersion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents ButtonSql2014 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSql2017 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSql2019 As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSignode As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSql2017Online As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonSql2019Online As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonBAPL As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonServer As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ButtonApp As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents GroupPanel1 As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ButtonFolder As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents LabelWeb48 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelSql2017 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelWebsite As DevComponents.DotNetBar.LabelX
    Friend WithEvents ButtonCourier As DevComponents.DotNetBar.ButtonItem
End Class
