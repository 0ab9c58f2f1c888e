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
        Me.cmbCalType = New System.Windows.Forms.ComboBox()
        Me.cmbDay = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.chkHoliday = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEventText = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.TreeViewFile = New System.Windows.Forms.TreeView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkShowInCal = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cmbCalType
        '
        Me.cmbCalType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbCalType.FormattingEnabled = True
        Me.cmbCalType.Items.AddRange(New Object() {"رویدادهای ملی (تقویم خورشیدی)", "رویدادهای مذهبی (تقویم قمری)", "رویدادهای جهانی (تقویم میلادی)", "رویدادها و جشنهای باستانی ایران"})
        Me.cmbCalType.Location = New System.Drawing.Point(224, 25)
        Me.cmbCalType.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cmbCalType.Name = "cmbCalType"
        Me.cmbCalType.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbCalType.Size = New System.Drawing.Size(213, 21)
        Me.cmbCalType.TabIndex = 0
        '
        'cmbDay
        '
        Me.cmbDay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDay.FormattingEnabled = True
        Me.cmbDay.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"})
        Me.cmbDay.Location = New System.Drawing.Point(235, 65)
        Me.cmbDay.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cmbDay.Name = "cmbDay"
        Me.cmbDay.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbDay.Size = New System.Drawing.Size(93, 21)
        Me.cmbDay.TabIndex = 2
        '
        'cmbMonth
        '
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.FormattingEnabled = True
        Me.cmbMonth.Location = New System.Drawing.Point(343, 65)
        Me.cmbMonth.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmbMonth.Size = New System.Drawing.Size(93, 21)
        Me.cmbMonth.TabIndex = 1
        '
        'chkHoliday
        '
        Me.chkHoliday.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHoliday.AutoSize = True
        Me.chkHoliday.BackColor = System.Drawing.Color.Transparent
        Me.chkHoliday.Location = New System.Drawing.Point(142, 67)
        Me.chkHoliday.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.chkHoliday.Name = "chkHoliday"
        Me.chkHoliday.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkHoliday.Size = New System.Drawing.Size(71, 17)
        Me.chkHoliday.TabIndex = 3
        Me.chkHoliday.Text = "روز تعطیل"
        Me.chkHoliday.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkHoliday.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(353, 9)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "ویرایش بر اساس"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(415, 50)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "ماه"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(308, 50)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(20, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "روز"
        '
        'txtEventText
        '
        Me.txtEventText.Location = New System.Drawing.Point(12, 105)
        Me.txtEventText.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.txtEventText.Multiline = True
        Me.txtEventText.Name = "txtEventText"
        Me.txtEventText.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtEventText.Size = New System.Drawing.Size(425, 200)
        Me.txtEventText.TabIndex = 4
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(116, 311)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(96, 32)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "ذخیره رویداد"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Location = New System.Drawing.Point(16, 311)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 32)
        Me.btnDelete.TabIndex = 6
        Me.btnDelete.Text = "حذف رویداد"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'TreeViewFile
        '
        Me.TreeViewFile.Location = New System.Drawing.Point(377, 279)
        Me.TreeViewFile.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.TreeViewFile.Name = "TreeViewFile"
        Me.TreeViewFile.Size = New System.Drawing.Size(27, 41)
        Me.TreeViewFile.TabIndex = 8
        Me.TreeViewFile.Visible = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(383, 89)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(54, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "متن رویداد"
        '
        'chkShowInCal
        '
        Me.chkShowInCal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowInCal.AutoSize = True
        Me.chkShowInCal.BackColor = System.Drawing.Color.Transparent
        Me.chkShowInCal.Location = New System.Drawing.Point(65, 84)
        Me.chkShowInCal.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.chkShowInCal.Name = "chkShowInCal"
        Me.chkShowInCal.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkShowInCal.Size = New System.Drawing.Size(148, 17)
        Me.chkShowInCal.TabIndex = 3
        Me.chkShowInCal.Text = "عدم نمایش رویداد در تقویم"
        Me.chkShowInCal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkShowInCal.UseVisualStyleBackColor = False
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(449, 352)
        Me.Controls.Add(Me.TreeViewFile)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtEventText)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkShowInCal)
        Me.Controls.Add(Me.chkHoliday)
        Me.Controls.Add(Me.cmbMonth)
        Me.Controls.Add(Me.cmbDay)
        Me.Controls.Add(Me.cmbCalType)
        Me.Font = New System.Drawing.Font("Tahoma", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = Global.EditEvents.My.Resources.Resources.file_edit
        Me.Margin = New System.Windows.Forms.Padding(4, 2, 4, 2)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ویرایشگر رویداد تقویم خورشیدی 1.4.4 - آرمان کد"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbCalType As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDay As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMonth As System.Windows.Forms.ComboBox
    Friend WithEvents chkHoliday As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEventText As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents TreeViewFile As System.Windows.Forms.TreeView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkShowInCal As System.Windows.Forms.CheckBox

End Class
