<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTitleColor = New System.Windows.Forms.Label
        Me.lblBodyColor = New System.Windows.Forms.Label
        Me.lblTitleBackColor = New System.Windows.Forms.Label
        Me.lblBodyBackColor = New System.Windows.Forms.Label
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.btnSaveSkin = New System.Windows.Forms.Button
        Me.btnLoadTitleImage = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFarsiSkinName = New System.Windows.Forms.TextBox
        Me.txtEnSkinName = New System.Windows.Forms.TextBox
        Me.txtCreatorName = New System.Windows.Forms.TextBox
        Me.txtCreatorURL = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblFooterBackColor = New System.Windows.Forms.Label
        Me.panelHeader = New System.Windows.Forms.Panel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.panelBody = New System.Windows.Forms.Panel
        Me.lblBody = New System.Windows.Forms.Label
        Me.panelFooter = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnDeleteTitleImage = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnLoadBodyImage = New System.Windows.Forms.Button
        Me.btnDeleteBodyImage = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.btnLoadFooterImage = New System.Windows.Forms.Button
        Me.btnDeleteFooterImage = New System.Windows.Forms.Button
        Me.chkTransparent = New System.Windows.Forms.CheckBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblTransparentColor = New System.Windows.Forms.Label
        Me.cmbTitleImageLayout = New System.Windows.Forms.ComboBox
        Me.cmbBodyImageLayout = New System.Windows.Forms.ComboBox
        Me.cmbFooterImageLayout = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnOpenSkin = New System.Windows.Forms.Button
        Me.btnNewSkin = New System.Windows.Forms.Button
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkEnableToolTipHelp = New System.Windows.Forms.CheckBox
        Me.panelHeader.SuspendLayout()
        Me.panelBody.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(503, 147)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 14)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "رنگ قلم عنوان"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(503, 123)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "رنگ پس زمینه عنوان"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(503, 60)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(43, 14)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "سازنده"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(503, 83)
        Me.Label5.Margin = New System.Windows.Forms.Padding(5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 14)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "اطلاعات سازنده"
        '
        'lblTitleColor
        '
        Me.lblTitleColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitleColor.BackColor = System.Drawing.Color.White
        Me.lblTitleColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitleColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTitleColor.Location = New System.Drawing.Point(481, 146)
        Me.lblTitleColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblTitleColor.Name = "lblTitleColor"
        Me.lblTitleColor.Size = New System.Drawing.Size(15, 15)
        Me.lblTitleColor.TabIndex = 5
        '
        'lblBodyColor
        '
        Me.lblBodyColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBodyColor.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblBodyColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBodyColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBodyColor.Location = New System.Drawing.Point(481, 195)
        Me.lblBodyColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblBodyColor.Name = "lblBodyColor"
        Me.lblBodyColor.Size = New System.Drawing.Size(15, 15)
        Me.lblBodyColor.TabIndex = 7
        '
        'lblTitleBackColor
        '
        Me.lblTitleBackColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitleBackColor.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblTitleBackColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTitleBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTitleBackColor.Location = New System.Drawing.Point(481, 123)
        Me.lblTitleBackColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblTitleBackColor.Name = "lblTitleBackColor"
        Me.lblTitleBackColor.Size = New System.Drawing.Size(15, 15)
        Me.lblTitleBackColor.TabIndex = 4
        '
        'lblBodyBackColor
        '
        Me.lblBodyBackColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBodyBackColor.BackColor = System.Drawing.Color.Lavender
        Me.lblBodyBackColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBodyBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBodyBackColor.Location = New System.Drawing.Point(481, 171)
        Me.lblBodyBackColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblBodyBackColor.Name = "lblBodyBackColor"
        Me.lblBodyBackColor.Size = New System.Drawing.Size(15, 15)
        Me.lblBodyBackColor.TabIndex = 6
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnSaveSkin
        '
        Me.btnSaveSkin.Location = New System.Drawing.Point(12, 202)
        Me.btnSaveSkin.Name = "btnSaveSkin"
        Me.btnSaveSkin.Size = New System.Drawing.Size(215, 35)
        Me.btnSaveSkin.TabIndex = 20
        Me.btnSaveSkin.Text = "ذخیره پوسته"
        Me.HelpToolTip.SetToolTip(Me.btnSaveSkin, "پوسته ساخته شده را ذخیره کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "اگر پوسته ای بارگذاری کرده باشید تغییرات در همان پوسته اعمال خواهد شد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "اگر یک پوسته جدید ساخته باشید، در مسیر برنامه و در فولدر Created Skins ذخیره خواهد شد.")
        Me.btnSaveSkin.UseVisualStyleBackColor = True
        '
        'btnLoadTitleImage
        '
        Me.btnLoadTitleImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadTitleImage.Location = New System.Drawing.Point(385, 142)
        Me.btnLoadTitleImage.Name = "btnLoadTitleImage"
        Me.btnLoadTitleImage.Size = New System.Drawing.Size(32, 23)
        Me.btnLoadTitleImage.TabIndex = 11
        Me.btnLoadTitleImage.Text = "..."
        Me.HelpToolTip.SetToolTip(Me.btnLoadTitleImage, "یک عکس برای پس زمینه عنوان انتخاب کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "نوع عکس باید PNG باشد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "اندازه پس زمینه عنوان 180 در 20 پیکسل می باشد.")
        Me.btnLoadTitleImage.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(503, 14)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(97, 14)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "نام فارسی پوسته"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(503, 37)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(83, 14)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "نام لاتین پوسته"
        '
        'txtFarsiSkinName
        '
        Me.txtFarsiSkinName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFarsiSkinName.Location = New System.Drawing.Point(241, 14)
        Me.txtFarsiSkinName.Name = "txtFarsiSkinName"
        Me.txtFarsiSkinName.Size = New System.Drawing.Size(255, 22)
        Me.txtFarsiSkinName.TabIndex = 0
        Me.HelpToolTip.SetToolTip(Me.txtFarsiSkinName, "نام فارسی پوسته را وارد کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "نام فارسی نمی تواند شامل کاراکترهای زیر باشد:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "/ \ * : > < | ? """)
        '
        'txtEnSkinName
        '
        Me.txtEnSkinName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEnSkinName.Location = New System.Drawing.Point(241, 37)
        Me.txtEnSkinName.Name = "txtEnSkinName"
        Me.txtEnSkinName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEnSkinName.Size = New System.Drawing.Size(255, 22)
        Me.txtEnSkinName.TabIndex = 1
        Me.HelpToolTip.SetToolTip(Me.txtEnSkinName, "نام لاتین پوسته را وارد کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "نام لاتین نمی تواند شامل کاراکترهای زیر باشد:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "/ \ * : > < | ? """ & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'txtCreatorName
        '
        Me.txtCreatorName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCreatorName.Location = New System.Drawing.Point(241, 60)
        Me.txtCreatorName.Name = "txtCreatorName"
        Me.txtCreatorName.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtCreatorName.Size = New System.Drawing.Size(255, 22)
        Me.txtCreatorName.TabIndex = 2
        Me.HelpToolTip.SetToolTip(Me.txtCreatorName, "نام سازنده پوسته را وارد کنید.")
        '
        'txtCreatorURL
        '
        Me.txtCreatorURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCreatorURL.Location = New System.Drawing.Point(241, 83)
        Me.txtCreatorURL.Name = "txtCreatorURL"
        Me.txtCreatorURL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCreatorURL.Size = New System.Drawing.Size(255, 22)
        Me.txtCreatorURL.TabIndex = 3
        Me.HelpToolTip.SetToolTip(Me.txtCreatorURL, "اطلاعاتی در مورد سازنده پوسته وارد کنید. مثل ایمیل و یا آدرس سایت")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(503, 195)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 14)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "رنگ قلم محتوا"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(503, 171)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(108, 14)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "رنگ پس زمینه محتوا"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(503, 219)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "رنگ پس زمینه پایین"
        '
        'lblFooterBackColor
        '
        Me.lblFooterBackColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFooterBackColor.BackColor = System.Drawing.Color.RoyalBlue
        Me.lblFooterBackColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblFooterBackColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblFooterBackColor.Location = New System.Drawing.Point(481, 219)
        Me.lblFooterBackColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblFooterBackColor.Name = "lblFooterBackColor"
        Me.lblFooterBackColor.Size = New System.Drawing.Size(15, 15)
        Me.lblFooterBackColor.TabIndex = 8
        '
        'panelHeader
        '
        Me.panelHeader.Controls.Add(Me.lblTitle)
        Me.panelHeader.Location = New System.Drawing.Point(18, 21)
        Me.panelHeader.Name = "panelHeader"
        Me.panelHeader.Size = New System.Drawing.Size(180, 20)
        Me.panelHeader.TabIndex = 6
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(178, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(180, 20)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "عنوان"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.HelpToolTip.SetToolTip(Me.lblTitle, "اندازه این قسمت 180 در 20 پیکسل می باشد")
        '
        'panelBody
        '
        Me.panelBody.Controls.Add(Me.lblBody)
        Me.panelBody.Location = New System.Drawing.Point(18, 41)
        Me.panelBody.Name = "panelBody"
        Me.panelBody.Padding = New System.Windows.Forms.Padding(10, 5, 10, 5)
        Me.panelBody.Size = New System.Drawing.Size(180, 120)
        Me.panelBody.TabIndex = 6
        '
        'lblBody
        '
        Me.lblBody.BackColor = System.Drawing.Color.Transparent
        Me.lblBody.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblBody.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblBody.Location = New System.Drawing.Point(10, 5)
        Me.lblBody.Name = "lblBody"
        Me.lblBody.Size = New System.Drawing.Size(160, 110)
        Me.lblBody.TabIndex = 0
        Me.lblBody.Text = "پوسته هایی که ساخته اید در سایت نمونه معرفی نمایید تا دیگر کاربران هم از آنها است" & _
            "فاده کنند." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "برای ورود به سایت نمونه کلیک کنید."
        Me.lblBody.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.HelpToolTip.SetToolTip(Me.lblBody, "طول این قسمت متغییر است و عرض آن 180 پیکسل می باشد")
        '
        'panelFooter
        '
        Me.panelFooter.Location = New System.Drawing.Point(18, 161)
        Me.panelFooter.Name = "panelFooter"
        Me.panelFooter.Size = New System.Drawing.Size(180, 10)
        Me.panelFooter.TabIndex = 6
        Me.HelpToolTip.SetToolTip(Me.panelFooter, "اندازه این قسمت 180 در 10 پیکسل می باشد")
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(347, 123)
        Me.Label6.Margin = New System.Windows.Forms.Padding(5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(119, 14)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "عکس پس زمینه عنوان"
        '
        'btnDeleteTitleImage
        '
        Me.btnDeleteTitleImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteTitleImage.Location = New System.Drawing.Point(347, 142)
        Me.btnDeleteTitleImage.Name = "btnDeleteTitleImage"
        Me.btnDeleteTitleImage.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteTitleImage.TabIndex = 12
        Me.btnDeleteTitleImage.Text = "X"
        Me.HelpToolTip.SetToolTip(Me.btnDeleteTitleImage, "عکس پس زمینه عنوان را حذف کنید.")
        Me.btnDeleteTitleImage.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(347, 169)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 14)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "عکس پس زمینه محتوا"
        '
        'btnLoadBodyImage
        '
        Me.btnLoadBodyImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadBodyImage.Location = New System.Drawing.Point(385, 191)
        Me.btnLoadBodyImage.Name = "btnLoadBodyImage"
        Me.btnLoadBodyImage.Size = New System.Drawing.Size(32, 23)
        Me.btnLoadBodyImage.TabIndex = 14
        Me.btnLoadBodyImage.Text = "..."
        Me.HelpToolTip.SetToolTip(Me.btnLoadBodyImage, "یک عکس برای پس زمینه محتوا انتخاب کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "نوع عکس باید PNG باشد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "طول پس زمینه محتوا متغیر است و حداکثر طول آن 400 پیکسل می باشد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "عرض پس زمینه محتوا 180 پیکسل است.")
        Me.btnLoadBodyImage.UseVisualStyleBackColor = True
        '
        'btnDeleteBodyImage
        '
        Me.btnDeleteBodyImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteBodyImage.Location = New System.Drawing.Point(347, 191)
        Me.btnDeleteBodyImage.Name = "btnDeleteBodyImage"
        Me.btnDeleteBodyImage.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteBodyImage.TabIndex = 15
        Me.btnDeleteBodyImage.Text = "X"
        Me.HelpToolTip.SetToolTip(Me.btnDeleteBodyImage, "عکس پس زمینه محتوا را حذف کنید.")
        Me.btnDeleteBodyImage.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(347, 219)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 14)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "عکس پس زمینه پایین"
        '
        'btnLoadFooterImage
        '
        Me.btnLoadFooterImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadFooterImage.Location = New System.Drawing.Point(385, 240)
        Me.btnLoadFooterImage.Name = "btnLoadFooterImage"
        Me.btnLoadFooterImage.Size = New System.Drawing.Size(32, 23)
        Me.btnLoadFooterImage.TabIndex = 17
        Me.btnLoadFooterImage.Text = "..."
        Me.HelpToolTip.SetToolTip(Me.btnLoadFooterImage, "یک عکس برای پس زمینه پایین انتخاب کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "نوع عکس باید PNG باشد." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) _
                        & "اندازه کادر پایین 180 در 10 پیکسل است.")
        Me.btnLoadFooterImage.UseVisualStyleBackColor = True
        '
        'btnDeleteFooterImage
        '
        Me.btnDeleteFooterImage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteFooterImage.Location = New System.Drawing.Point(347, 240)
        Me.btnDeleteFooterImage.Name = "btnDeleteFooterImage"
        Me.btnDeleteFooterImage.Size = New System.Drawing.Size(32, 23)
        Me.btnDeleteFooterImage.TabIndex = 18
        Me.btnDeleteFooterImage.Text = "X"
        Me.HelpToolTip.SetToolTip(Me.btnDeleteFooterImage, "عکس پس زمینه پایین را حذف کنید.")
        Me.btnDeleteFooterImage.UseVisualStyleBackColor = True
        '
        'chkTransparent
        '
        Me.chkTransparent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTransparent.AutoSize = True
        Me.chkTransparent.Location = New System.Drawing.Point(469, 243)
        Me.chkTransparent.Name = "chkTransparent"
        Me.chkTransparent.Size = New System.Drawing.Size(140, 18)
        Me.chkTransparent.TabIndex = 9
        Me.chkTransparent.Text = "پس زمینه شفاف باشد"
        Me.HelpToolTip.SetToolTip(Me.chkTransparent, "در صورتی که می خواهید پس زمینه پوسته را شفاف کنید این قسمت را علامت بزنید")
        Me.chkTransparent.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(446, 265)
        Me.Label13.Margin = New System.Windows.Forms.Padding(5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(145, 14)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "رنگ شفاف کننده پس زمینه"
        Me.Label13.Visible = False
        '
        'lblTransparentColor
        '
        Me.lblTransparentColor.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTransparentColor.BackColor = System.Drawing.Color.Orchid
        Me.lblTransparentColor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTransparentColor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTransparentColor.Location = New System.Drawing.Point(430, 266)
        Me.lblTransparentColor.Margin = New System.Windows.Forms.Padding(5)
        Me.lblTransparentColor.Name = "lblTransparentColor"
        Me.lblTransparentColor.Size = New System.Drawing.Size(15, 15)
        Me.lblTransparentColor.TabIndex = 10
        Me.HelpToolTip.SetToolTip(Me.lblTransparentColor, "تمام رنگهایی که همرنگ با رنگ شفاف کننده باشند حذف خواهند شد و شفاف به نظر خواهن" & _
                "د رسید")
        Me.lblTransparentColor.Visible = False
        '
        'cmbTitleImageLayout
        '
        Me.cmbTitleImageLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbTitleImageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTitleImageLayout.FormattingEnabled = True
        Me.cmbTitleImageLayout.Items.AddRange(New Object() {"None", "Tile", "Center", "Stretch", "Zoom"})
        Me.cmbTitleImageLayout.Location = New System.Drawing.Point(241, 142)
        Me.cmbTitleImageLayout.Name = "cmbTitleImageLayout"
        Me.cmbTitleImageLayout.Size = New System.Drawing.Size(82, 22)
        Me.cmbTitleImageLayout.TabIndex = 13
        Me.HelpToolTip.SetToolTip(Me.cmbTitleImageLayout, "نحوه تکرار عکس پس زمینه عنوان را مشخص کنید.")
        '
        'cmbBodyImageLayout
        '
        Me.cmbBodyImageLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbBodyImageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBodyImageLayout.FormattingEnabled = True
        Me.cmbBodyImageLayout.Items.AddRange(New Object() {"None", "Tile", "Center", "Stretch", "Zoom"})
        Me.cmbBodyImageLayout.Location = New System.Drawing.Point(241, 191)
        Me.cmbBodyImageLayout.Name = "cmbBodyImageLayout"
        Me.cmbBodyImageLayout.Size = New System.Drawing.Size(82, 22)
        Me.cmbBodyImageLayout.TabIndex = 16
        Me.HelpToolTip.SetToolTip(Me.cmbBodyImageLayout, "نحوه تکرار عکس پس زمینه محتوا را مشخص کنید.")
        '
        'cmbFooterImageLayout
        '
        Me.cmbFooterImageLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFooterImageLayout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFooterImageLayout.FormattingEnabled = True
        Me.cmbFooterImageLayout.Items.AddRange(New Object() {"None", "Tile", "Center", "Stretch", "Zoom"})
        Me.cmbFooterImageLayout.Location = New System.Drawing.Point(241, 241)
        Me.cmbFooterImageLayout.Name = "cmbFooterImageLayout"
        Me.cmbFooterImageLayout.Size = New System.Drawing.Size(82, 22)
        Me.cmbFooterImageLayout.TabIndex = 19
        Me.HelpToolTip.SetToolTip(Me.cmbFooterImageLayout, "نحوه تکرار عکس پس زمینه پایین را مشخص کنید.")
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(298, 123)
        Me.Label14.Margin = New System.Windows.Forms.Padding(5)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(28, 14)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "تکرار"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(298, 172)
        Me.Label15.Margin = New System.Windows.Forms.Padding(5)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(28, 14)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "تکرار"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(298, 219)
        Me.Label16.Margin = New System.Windows.Forms.Padding(5)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(28, 14)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "تکرار"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.panelHeader)
        Me.GroupBox1.Controls.Add(Me.panelFooter)
        Me.GroupBox1.Controls.Add(Me.panelBody)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(215, 182)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "نمایش پوسته"
        '
        'btnOpenSkin
        '
        Me.btnOpenSkin.Location = New System.Drawing.Point(12, 243)
        Me.btnOpenSkin.Name = "btnOpenSkin"
        Me.btnOpenSkin.Size = New System.Drawing.Size(100, 35)
        Me.btnOpenSkin.TabIndex = 21
        Me.btnOpenSkin.Text = "بارگذاری پوسته"
        Me.HelpToolTip.SetToolTip(Me.btnOpenSkin, "پوسته ای که خود یا دیگران ساخته اید برای ویرایش باگذاری کنید.")
        Me.btnOpenSkin.UseVisualStyleBackColor = True
        '
        'btnNewSkin
        '
        Me.btnNewSkin.Location = New System.Drawing.Point(127, 243)
        Me.btnNewSkin.Name = "btnNewSkin"
        Me.btnNewSkin.Size = New System.Drawing.Size(100, 35)
        Me.btnNewSkin.TabIndex = 22
        Me.btnNewSkin.Text = "پوسته جدید"
        Me.HelpToolTip.SetToolTip(Me.btnNewSkin, "یک پوسته از ابتدا بسازید.")
        Me.btnNewSkin.UseVisualStyleBackColor = True
        '
        'HelpToolTip
        '
        Me.HelpToolTip.AutoPopDelay = 10000
        Me.HelpToolTip.InitialDelay = 500
        Me.HelpToolTip.IsBalloon = True
        Me.HelpToolTip.ReshowDelay = 100
        Me.HelpToolTip.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.HelpToolTip.ToolTipTitle = "راهنما"
        '
        'chkEnableToolTipHelp
        '
        Me.chkEnableToolTipHelp.AutoSize = True
        Me.chkEnableToolTipHelp.Checked = True
        Me.chkEnableToolTipHelp.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkEnableToolTipHelp.Location = New System.Drawing.Point(12, 286)
        Me.chkEnableToolTipHelp.Name = "chkEnableToolTipHelp"
        Me.chkEnableToolTipHelp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnableToolTipHelp.Size = New System.Drawing.Size(113, 18)
        Me.chkEnableToolTipHelp.TabIndex = 23
        Me.chkEnableToolTipHelp.Text = "راهنما فعال باشد"
        Me.HelpToolTip.SetToolTip(Me.chkEnableToolTipHelp, "اگر به راهنمایی برای سخت پوسته نیاز دارید اینجا را علامت بزنید.")
        Me.chkEnableToolTipHelp.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(626, 306)
        Me.Controls.Add(Me.chkEnableToolTipHelp)
        Me.Controls.Add(Me.btnNewSkin)
        Me.Controls.Add(Me.btnOpenSkin)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.cmbFooterImageLayout)
        Me.Controls.Add(Me.cmbBodyImageLayout)
        Me.Controls.Add(Me.cmbTitleImageLayout)
        Me.Controls.Add(Me.chkTransparent)
        Me.Controls.Add(Me.txtCreatorURL)
        Me.Controls.Add(Me.txtCreatorName)
        Me.Controls.Add(Me.txtEnSkinName)
        Me.Controls.Add(Me.txtFarsiSkinName)
        Me.Controls.Add(Me.btnDeleteTitleImage)
        Me.Controls.Add(Me.btnDeleteFooterImage)
        Me.Controls.Add(Me.btnDeleteBodyImage)
        Me.Controls.Add(Me.btnLoadFooterImage)
        Me.Controls.Add(Me.btnLoadBodyImage)
        Me.Controls.Add(Me.btnLoadTitleImage)
        Me.Controls.Add(Me.btnSaveSkin)
        Me.Controls.Add(Me.lblTransparentColor)
        Me.Controls.Add(Me.lblFooterBackColor)
        Me.Controls.Add(Me.lblBodyBackColor)
        Me.Controls.Add(Me.lblTitleBackColor)
        Me.Controls.Add(Me.lblBodyColor)
        Me.Controls.Add(Me.lblTitleColor)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label13)
        Me.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = My.Resources.Resources.select_color
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "پوسته ساز تقویم جلالی نگارش 1.4.4 - سایت نمونه"
        Me.panelHeader.ResumeLayout(False)
        Me.panelBody.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTitleColor As System.Windows.Forms.Label
    Friend WithEvents lblBodyColor As System.Windows.Forms.Label
    Friend WithEvents lblTitleBackColor As System.Windows.Forms.Label
    Friend WithEvents lblBodyBackColor As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSaveSkin As System.Windows.Forms.Button
    Friend WithEvents btnLoadTitleImage As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFarsiSkinName As System.Windows.Forms.TextBox
    Friend WithEvents txtEnSkinName As System.Windows.Forms.TextBox
    Friend WithEvents txtCreatorName As System.Windows.Forms.TextBox
    Friend WithEvents txtCreatorURL As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblFooterBackColor As System.Windows.Forms.Label
    Friend WithEvents panelHeader As System.Windows.Forms.Panel
    Friend WithEvents panelBody As System.Windows.Forms.Panel
    Friend WithEvents panelFooter As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDeleteTitleImage As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLoadBodyImage As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBodyImage As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnLoadFooterImage As System.Windows.Forms.Button
    Friend WithEvents btnDeleteFooterImage As System.Windows.Forms.Button
    Friend WithEvents chkTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblTransparentColor As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents lblBody As System.Windows.Forms.Label
    Friend WithEvents cmbTitleImageLayout As System.Windows.Forms.ComboBox
    Friend WithEvents cmbBodyImageLayout As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFooterImageLayout As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenSkin As System.Windows.Forms.Button
    Friend WithEvents btnNewSkin As System.Windows.Forms.Button
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents chkEnableToolTipHelp As System.Windows.Forms.CheckBox

End Class
