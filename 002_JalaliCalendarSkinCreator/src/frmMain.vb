' Builds calendar skins by editing three preview panels (header, body and footer), each with
' colors, an optional PNG background and an image layout, plus the skin's names and creator
' details. currentSkin holds the state being edited, and skinOpened holds what was read from the
' last opened SkinData.jcs file. aSkinOpened decides whether a save writes back into the opened
' skin's folder or into a new folder under Created Skins. Saving writes the section images as
' header.png, body.png and footer.png and writes one value per line to SkinData.jcs. Opening reads
' those lines back, so the write order in btnSaveSkin_Click and the read order in
' btnOpenSkin_Click must stay in step. Calling IntializeVars and then SetSkinColor is the reset
' used at startup, for a new skin and after a failed open.
#Region " Imports "

Imports System.IO

#End Region
Public Class frmMain
#Region " Variables "

    ''' <summary>
    ''' True only after an open succeeds. Save then reuses skinOpened.SkinPath instead of building a
    ''' new folder and refusing a name whose folder already exists. IntializeVars sets it back to
    ''' False.
    ''' </summary>
    Private aSkinOpened As Boolean

    ''' <summary>
    ''' Holds the values read from the opened file. Its HeaderPath, BodyPath and FooterPath are
    ''' compared with currentSkin's paths at save to decide whether each image must be written
    ''' again. After IntializeVars it is a copy of the blank currentSkin.
    ''' </summary>
    Private skinOpened As SkinData

    ''' <summary>
    ''' The working state. The image handlers update its image flags and source paths, and the reset
    ''' and open code keep the other fields in step with the controls. Save takes the names, colors
    ''' and layouts from the controls themselves, not from these fields.
    ''' </summary>
    Private currentSkin As SkinData

#End Region
#Region " Structure "

    ''' <summary>
    ''' Because this is a structure, an assignment such as skinOpened = currentSkin copies every
    ''' field, so later changes to one variable do not show in the other.
    ''' </summary>
    Private Structure SkinData
        Public EnName, FaName, VersionNumber, CreatorName, CreatorURL As String
        Public Transparent As Boolean
        Public TransparentColor As Color
        Public hasTitleImage As Boolean
        ''' <summary>
        ''' The layout bytes hold the combo box index, which the code also uses directly as an
        ''' ImageLayout value.
        ''' </summary>
        Public TitleImageLayout As Byte
        Public TitleFontColor, TiTleBackColor As Color
        Public hasBodyImage As Boolean
        Public BodyImageLayout As Byte
        Public BodyFontColor, BodyBackColor As Color
        Public hasFooterImage As Boolean
        Public FooterImageLayout As Byte
        Public FooterBackColor As Color
        ''' <summary>
        ''' The three image paths are the files that the panel images were read from. SkinPath is
        ''' the skin's folder and ends with the directory separator.
        ''' </summary>
        Public HeaderPath, BodyPath, FooterPath, SkinPath As String
    End Structure

#End Region
#Region " SetCreatedSkinsfolder "

    ''' <summary>
    ''' Returns the Created Skins folder under the application directory, ending with the
    ''' platform's directory separator ("\" on Windows), and
    ''' creates it if absent. The trailing-slash check covers an application directory that already
    ''' ends with "\", such as a drive root.
    ''' </summary>
    Private Function SetCreatedSkinsfolder() As String

        ' The function name serves as the result variable, and each assignment below builds on it.
        SetCreatedSkinsfolder = My.Application.Info.DirectoryPath

        ' For example, "C:\App" becomes "C:\App\Created Skins\", while "C:\" becomes "C:\Created
        ' Skins\" with no doubled separator.
        If Strings.Right(SetCreatedSkinsfolder, 1) = Path.DirectorySeparatorChar Then
            SetCreatedSkinsfolder = SetCreatedSkinsfolder + "Created Skins" + Path.DirectorySeparatorChar
        Else
            SetCreatedSkinsfolder = SetCreatedSkinsfolder + Path.DirectorySeparatorChar + "Created Skins" + Path.DirectorySeparatorChar
        End If

        ' The folder is created only when it is missing, so callers can append a skin name and
        ' create a subfolder straight away.
        If Not My.Computer.FileSystem.DirectoryExists(SetCreatedSkinsfolder) Then
            My.Computer.FileSystem.CreateDirectory(SetCreatedSkinsfolder)
        End If

    End Function

#End Region
#Region " IntializeVars "

    ''' <summary>
    ''' Resets currentSkin and every control to a blank new skin. It does not repaint the panel
    ''' colors, so each caller follows it with SetSkinColor.
    ''' </summary>
    Private Sub IntializeVars()

        With currentSkin
            .hasTitleImage = False
            .hasBodyImage = False
            .hasFooterImage = False
            .HeaderPath = ""
            .FooterPath = ""
            .BodyPath = ""
            .SkinPath = ""
        End With

        ' When the panel has no image, Dispose is called on Nothing and throws, and the empty
        ' Catch ignores that. Disposing frees the image and releases the file that Image.FromFile
        ' keeps open.
        Try
            panelHeader.BackgroundImage.Dispose()
        Catch ex As Exception

        End Try
        ' Cleared after disposal so the panel never tries to paint a disposed image.
        panelHeader.BackgroundImage = Nothing

        Try
            panelBody.BackgroundImage.Dispose()
        Catch ex As Exception

        End Try
        panelBody.BackgroundImage = Nothing


        Try
            panelFooter.BackgroundImage.Dispose()
        Catch ex As Exception

        End Try
        panelFooter.BackgroundImage = Nothing


        ' Index 0 corresponds to ImageLayout.None. When the index actually changes, the
        ' SelectedIndexChanged handlers apply that layout to the panels.
        cmbBodyImageLayout.SelectedIndex = 0
        cmbFooterImageLayout.SelectedIndex = 0
        cmbTitleImageLayout.SelectedIndex = 0
        currentSkin.BodyImageLayout = 0
        currentSkin.FooterImageLayout = 0
        currentSkin.TitleImageLayout = 0


        txtFarsiSkinName.Text = ""
        currentSkin.FaName = ""
        txtEnSkinName.Text = ""
        currentSkin.EnName = ""
        txtCreatorName.Text = ""
        currentSkin.CreatorName = ""
        txtCreatorURL.Text = ""
        currentSkin.CreatorURL = ""

        ' Each color label's BackColor is the color currently chosen, and SetSkinColor and save
        ' both read it from there. The matching currentSkin field is set to the same value.
        lblTitleColor.BackColor = Color.White
        currentSkin.TitleFontColor = Color.White

        lblTitleBackColor.BackColor = Color.RoyalBlue
        currentSkin.TiTleBackColor = Color.RoyalBlue

        lblBodyColor.BackColor = Color.RoyalBlue
        currentSkin.BodyFontColor = Color.RoyalBlue

        lblBodyBackColor.BackColor = Color.Lavender
        currentSkin.BodyBackColor = Color.Lavender

        lblFooterBackColor.BackColor = Color.RoyalBlue
        currentSkin.FooterBackColor = Color.RoyalBlue

        chkTransparent.Checked = False
        currentSkin.Transparent = False

        lblTransparentColor.BackColor = Color.Orchid
        currentSkin.TransparentColor = Color.Orchid

        currentSkin.VersionNumber = My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Minor.ToString() + "." + My.Application.Info.Version.Build.ToString() + vbNewLine

        ' Because skinOpened now matches the blank state with empty image paths, any image loaded
        ' afterwards has a different path and is written out on save.
        skinOpened = currentSkin
        aSkinOpened = False
    End Sub

#End Region
#Region " SetSkinColor "

    ''' <summary>
    ''' Copies the label colors onto the preview. For each section, when transparency is on and the
    ''' section's back color equals the transparent color, the panel shows the form's own back color
    ''' instead. For example, with Orchid as the transparent color and Orchid as the body back
    ''' color, panelBody takes the form's color, so the see-through area can be seen.
    ''' </summary>
    Private Sub SetSkinColor()
        If chkTransparent.Checked Then
            If lblTransparentColor.BackColor = lblTitleBackColor.BackColor Then
                panelHeader.BackColor = MyBase.BackColor
            Else
                panelHeader.BackColor = lblTitleBackColor.BackColor
            End If
        Else
            panelHeader.BackColor = lblTitleBackColor.BackColor
        End If
        ' Font colors are applied whether or not transparency is on.
        lblTitle.ForeColor = lblTitleColor.BackColor

        If chkTransparent.Checked Then
            If lblTransparentColor.BackColor = lblBodyBackColor.BackColor Then
                panelBody.BackColor = MyBase.BackColor
            Else
                panelBody.BackColor = lblBodyBackColor.BackColor
            End If
        Else
            panelBody.BackColor = lblBodyBackColor.BackColor
        End If
        lblBody.ForeColor = lblBodyColor.BackColor

        If chkTransparent.Checked Then
            If lblTransparentColor.BackColor = lblFooterBackColor.BackColor Then
                panelFooter.BackColor = MyBase.BackColor
            Else
                panelFooter.BackColor = lblFooterBackColor.BackColor
            End If
        Else
            panelFooter.BackColor = lblFooterBackColor.BackColor
        End If

    End Sub

#End Region
#Region " SelectColor_Click "

    ''' <summary>
    ''' One handler serves all six color labels, and sender is the label that was clicked.
    ''' Cancelling the dialog leaves the color as it was. DirectCast requires sender to be a Label.
    ''' </summary>
    Private Sub SelectColor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBodyColor.Click, lblTitleColor.Click, lblTransparentColor.Click, lblTitleBackColor.Click, lblFooterBackColor.Click, lblBodyBackColor.Click
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            DirectCast(sender, Label).BackColor = ColorDialog1.Color
            SetSkinColor()
        End If
    End Sub

#End Region
#Region " btnSaveSkin_Click "

    ''' <summary>
    ''' Validates the inputs, chooses the target folder, writes or removes the three PNGs, writes
    ''' SkinData.jcs and then opens the folder. Each failed check shows a right-to-left message box
    ''' and stops.
    ''' </summary>
    Private Sub btnSaveSkin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSkin.Click
        Dim msg As String

        ' Both names are required. The checks stop at the first failure and put focus on the box
        ' that needs attention.
        If txtFarsiSkinName.Text = "" Then
            MsgBox("نام فارسی پوسته را وارد کنید.", MsgBoxStyle.MsgBoxRtlReading)
            txtFarsiSkinName.Focus()
            Exit Sub
        End If
        If txtEnSkinName.Text = "" Then
            MsgBox("نام لاتین پوسته را وارد کنید.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
            txtEnSkinName.Focus()
            Exit Sub
        End If
        ' InStr returns the 1-based position of the character, or 0 when it is absent, so the Or
        ' of the results is nonzero when any of these characters appears. They are the characters
        ' Windows does not allow in file names, and the English name is later used as the folder
        ' name.
        If InStr(txtFarsiSkinName.Text, "/") Or InStr(txtFarsiSkinName.Text, "\") Or InStr(txtFarsiSkinName.Text, ":") Or InStr(txtFarsiSkinName.Text, "*") Or InStr(txtFarsiSkinName.Text, "?") Or InStr(txtFarsiSkinName.Text, "<") Or InStr(txtFarsiSkinName.Text, ">") Or InStr(txtFarsiSkinName.Text, "|") Or InStr(txtFarsiSkinName.Text, Chr(34)) Then
            MsgBox("از کاراکترهای غیرمجاز در نام فارسی پوسته استفاده کرده اید.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
            txtFarsiSkinName.Focus()
            Exit Sub
        End If
        If InStr(txtEnSkinName.Text, "/") Or InStr(txtEnSkinName.Text, "\") Or InStr(txtEnSkinName.Text, ":") Or InStr(txtEnSkinName.Text, "*") Or InStr(txtEnSkinName.Text, "?") Or InStr(txtEnSkinName.Text, "<") Or InStr(txtEnSkinName.Text, ">") Or InStr(txtEnSkinName.Text, "|") Or InStr(txtEnSkinName.Text, Chr(34)) Then
            MsgBox("از کاراکترهای غیرمجاز در نام لاتین پوسته استفاده کرده اید.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
            txtEnSkinName.Focus()
            Exit Sub
        End If
        ' The creator's name and the creator information are also required.
        If txtCreatorName.Text = "" Then
            MsgBox("نام سازنده پوسته را وارد کنید.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
            txtCreatorName.Focus()
            Exit Sub
        End If
        If txtCreatorURL.Text = "" Then
            MsgBox("اطلاعات  سازنده پوسته را وارد کنید.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
            txtCreatorURL.Focus()
            Exit Sub
        End If

        ' An opened skin is saved back into its own folder, overwriting its files. A new skin gets
        ' a folder named after the English name under Created Skins. If that folder already
        ' exists, the save stops, so a new skin never overwrites an existing one.
        If aSkinOpened Then
            currentSkin.SkinPath = skinOpened.SkinPath
        Else
            currentSkin.SkinPath = SetCreatedSkinsfolder() + txtEnSkinName.Text + Path.DirectorySeparatorChar

            If My.Computer.FileSystem.DirectoryExists(currentSkin.SkinPath) Then
                msg = "در قسمت پوسته های ساخته شده پوسته ای با نام " + txtEnSkinName.Text + " وجود دارد."
                MsgBox(msg, MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
                Exit Sub
            End If

            Try
                ' If the folder cannot be created, for example because access is denied, the save
                ' stops before any file is written.
                My.Computer.FileSystem.CreateDirectory(currentSkin.SkinPath)
            Catch ex As Exception
                MsgBox("در ساخت پوسته مشکلی به وجود آمده است.")
                Exit Sub
            End Try

        End If
        ' For each section: if an image is set and its source path differs from the opened skin's
        ' path, the panel image is saved as PNG into the skin folder. If the path is the same, the
        ' file is already there and is not rewritten. If no image is set, any old PNG is deleted
        ' so a removed image does not come back.
        Try
            If currentSkin.hasTitleImage Then
                If (currentSkin.HeaderPath <> skinOpened.HeaderPath) Then
                    panelHeader.BackgroundImage.Save(currentSkin.SkinPath + "header.png", Imaging.ImageFormat.Png)
                End If
            Else
                If My.Computer.FileSystem.FileExists(currentSkin.SkinPath + "header.png") Then
                    My.Computer.FileSystem.DeleteFile(currentSkin.SkinPath + "header.png")
                End If
            End If

            If currentSkin.hasBodyImage Then
                If (currentSkin.BodyPath <> skinOpened.BodyPath) Then
                    panelBody.BackgroundImage.Save(currentSkin.SkinPath + "body.png", Imaging.ImageFormat.Png)
                End If
            Else
                If My.Computer.FileSystem.FileExists(currentSkin.SkinPath + "body.png") Then
                    My.Computer.FileSystem.DeleteFile(currentSkin.SkinPath + "body.png")
                End If
            End If

            If currentSkin.hasFooterImage Then
                If (currentSkin.FooterPath <> skinOpened.FooterPath) Then
                    panelFooter.BackgroundImage.Save(currentSkin.SkinPath + "footer.png", Imaging.ImageFormat.Png)
                End If
            Else
                If My.Computer.FileSystem.FileExists(currentSkin.SkinPath + "footer.png") Then
                    My.Computer.FileSystem.DeleteFile(currentSkin.SkinPath + "footer.png")
                End If
            End If
        Catch ex As Exception

            ' The first failing image step skips the remaining image steps. The user is warned,
            ' but execution continues past the Try and SkinData.jcs is still written.
            msg = "در ساخت فایلهای پوسته مشکلی به وجود آمده و ممکن است پوسته به درستی کار نکند."
            MsgBox(msg, MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)

        End Try

        ' Builds SkinData.jcs as 18 lines in a fixed order: version, Farsi name, English name,
        ' creator name, creator information, transparency flag and transparent color. Then come
        ' the title image flag, layout, font color and back color, the body image flag, layout,
        ' font color and back color, and the footer image flag, layout and back color.
        Dim Data As String
        Dim myColor As Color
        Data = My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Minor.ToString() + "." + My.Application.Info.Version.Build.ToString() + vbNewLine
        Data = Data + txtFarsiSkinName.Text + vbNewLine
        Data = Data + txtEnSkinName.Text + vbNewLine
        Data = Data + txtCreatorName.Text + vbNewLine
        Data = Data + txtCreatorURL.Text + vbNewLine
        If chkTransparent.Checked Then
            Data = Data + "Transparent" + vbNewLine
        Else
            Data = Data + "NoTransparent" + vbNewLine
        End If

        myColor = lblTransparentColor.BackColor
        ' Colors are written as decimal "A,R,G,B". For example, an opaque Orchid is written as
        ' "255,218,112,214".
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString + vbNewLine

        If currentSkin.hasTitleImage Then
            Data = Data + "TitleImage" + vbNewLine
        Else
            Data = Data + "NoTitleImage" + vbNewLine
        End If

        ' The layout is stored as the combo index. On open it is read back and used as an
        ' ImageLayout value.
        Data = Data + cmbTitleImageLayout.SelectedIndex.ToString + vbNewLine

        myColor = lblTitleColor.BackColor
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString + vbNewLine

        myColor = lblTitleBackColor.BackColor
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString + vbNewLine

        If currentSkin.hasBodyImage Then
            Data = Data + "BodyImage" + vbNewLine
        Else
            Data = Data + "NoBodyImage" + vbNewLine
        End If

        Data = Data + cmbBodyImageLayout.SelectedIndex.ToString + vbNewLine

        myColor = lblBodyColor.BackColor
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString + vbNewLine

        myColor = lblBodyBackColor.BackColor
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString + vbNewLine

        If currentSkin.hasFooterImage Then
            Data = Data + "FooterImage" + vbNewLine
        Else
            Data = Data + "NoFooterImage" + vbNewLine
        End If

        Data = Data + cmbFooterImageLayout.SelectedIndex.ToString + vbNewLine

        myColor = lblFooterBackColor.BackColor
        ' The last line has no trailing line break.
        Data = Data + myColor.A.ToString + "," + myColor.R.ToString + "," + myColor.G.ToString + "," + myColor.B.ToString

        ' False means the file is overwritten rather than appended to. This write is outside any
        ' Try, so a failure here ends the handler with an exception.
        My.Computer.FileSystem.WriteAllText(currentSkin.SkinPath + "SkinData.jcs", Data, False)


        Try
            ' Starting a folder path opens it in the shell so the user can see the saved files.
            ' Any failure to open it is ignored.
            System.Diagnostics.Process.Start(currentSkin.SkinPath)
        Catch ex As Exception

        End Try

    End Sub

#End Region
#Region " chkTransparent_CheckedChanged "

    ''' <summary>
    ''' The transparent color label and its caption are shown only while transparency is on. The
    ''' preview is repainted because the transparent-color rule in SetSkinColor depends on this
    ''' checkbox.
    ''' </summary>
    Private Sub chkTransparent_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTransparent.CheckedChanged
        Label13.Visible = chkTransparent.Checked
        lblTransparentColor.Visible = chkTransparent.Checked
        SetSkinColor()
    End Sub

#End Region
#Region " frmMain_Load "

    ''' <summary>
    ''' Startup uses the same reset and repaint as a new skin.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        IntializeVars()
        SetSkinColor()
    End Sub

#End Region
#Region " btnLoadImage_Click "

    ''' <summary>
    ''' One handler serves the three load buttons, and the button's Name picks the panel. The filter
    ''' allows only .png files, and cancelling changes nothing.
    ''' </summary>
    Private Sub btnLoadImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoadTitleImage.Click, btnLoadFooterImage.Click, btnLoadBodyImage.Click
        Dim myresult As Windows.Forms.DialogResult
        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "*.png"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "png Images|*.png"

        myresult = OpenFileDialog1.ShowDialog()

        If myresult = Windows.Forms.DialogResult.OK Then
            Select Case CType(sender, Button).Name
                Case "btnLoadTitleImage"
                    Try
                        ' The old image is disposed before it is replaced, which releases the file
                        ' it was read from.
                        panelHeader.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try
                    panelHeader.BackgroundImage = Nothing
                    panelHeader.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)

                    currentSkin.hasTitleImage = True
                    ' The recorded source path is what save compares with skinOpened.HeaderPath to
                    ' decide whether to write header.png.
                    currentSkin.HeaderPath = OpenFileDialog1.FileName
                Case "btnLoadBodyImage"
                    Try
                        panelBody.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try
                    panelBody.BackgroundImage = Nothing
                    panelBody.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)

                    currentSkin.hasBodyImage = True
                    currentSkin.BodyPath = OpenFileDialog1.FileName
                Case "btnLoadFooterImage"
                    Try
                        panelFooter.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try
                    panelFooter.BackgroundImage = Nothing

                    panelFooter.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)

                    currentSkin.hasFooterImage = True
                    currentSkin.FooterPath = OpenFileDialog1.FileName
            End Select
        End If
    End Sub

#End Region
#Region " cmbTitleImageLayout_SelectedIndexChanged "

    Private Sub cmbTitleImageLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbTitleImageLayout.SelectedIndexChanged
        ' SelectedIndex is converted implicitly to ImageLayout, so item i of the combo maps to
        ' layout value i (None, Tile, Center, Stretch and Zoom are 0 to 4).
        panelHeader.BackgroundImageLayout = cmbTitleImageLayout.SelectedIndex
    End Sub

#End Region
#Region " cmbBodyImageLayout_SelectedIndexChanged "

    Private Sub cmbBodyImageLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbBodyImageLayout.SelectedIndexChanged
        panelBody.BackgroundImageLayout = cmbBodyImageLayout.SelectedIndex
    End Sub

#End Region
#Region " cmbFooterImageLayout_SelectedIndexChanged "

    Private Sub cmbFooterImageLayout_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbFooterImageLayout.SelectedIndexChanged
        panelFooter.BackgroundImageLayout = cmbFooterImageLayout.SelectedIndex
    End Sub

#End Region
#Region " btnDeleteImage_Click "

    ''' <summary>
    ''' Removes one section's image. Clearing the has-image flag makes the next save delete that PNG
    ''' from the skin folder.
    ''' </summary>
    Private Sub btnDeleteImage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteFooterImage.Click, btnDeleteBodyImage.Click, btnDeleteTitleImage.Click

        Select Case CType(sender, Button).Name
            Case "btnDeleteTitleImage"
                Try
                    panelHeader.BackgroundImage.Dispose()
                Catch ex As Exception

                End Try
                panelHeader.BackgroundImage = Nothing

                currentSkin.hasTitleImage = False
                currentSkin.HeaderPath = False
            Case "btnDeleteBodyImage"
                Try
                    panelBody.BackgroundImage.Dispose()
                Catch ex As Exception

                End Try
                panelBody.BackgroundImage = Nothing

                currentSkin.hasBodyImage = False
                currentSkin.BodyPath = False
            Case "btnDeleteFooterImage"
                Try
                    panelFooter.BackgroundImage.Dispose()
                Catch ex As Exception

                End Try
                panelFooter.BackgroundImage = Nothing

                currentSkin.hasFooterImage = False
                currentSkin.FooterPath = False
        End Select

    End Sub

#End Region
#Region " btnOpenSkin_Click "

    ''' <summary>
    ''' Reads a .jcs file line by line in the order written by btnSaveSkin_Click and fills both the
    ''' controls and skinOpened. It then loads any PNGs from the file's folder and copies skinOpened
    ''' to currentSkin.
    ''' </summary>
    Private Sub btnOpenSkin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOpenSkin.Click
        Dim myresult As Windows.Forms.DialogResult

        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "*.jcs"
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.Filter = "Jalali Calendar Skin File (*.jcs)|*.jcs"

        myresult = OpenFileDialog1.ShowDialog()

        ' Cancelling the dialog leaves the current skin untouched.
        If myresult <> Windows.Forms.DialogResult.OK Then Exit Sub

        If Not My.Computer.FileSystem.FileExists(OpenFileDialog1.FileName) Then Exit Sub

        Dim MyReader As Microsoft.VisualBasic.FileIO.TextFieldParser

        ' Each ReadFields call consumes one line, split on "|", and only the first field of each
        ' line is used.
        MyReader = New Microsoft.VisualBasic.FileIO.TextFieldParser(OpenFileDialog1.FileName)

        Dim currentRow As String()
        Dim currentfield As Integer
        Dim SplitedValues As String()
        Dim Datapath As String

        Try
            MyReader.TextFieldType = FileIO.FieldType.Delimited
            MyReader.SetDelimiters("|")

            Try

                ' At end of file ReadFields returns Nothing, so indexing currentRow throws. The
                ' Catch below turns a short file into the invalid-file message.
                currentRow = MyReader.ReadFields()
                skinOpened.VersionNumber = currentRow(0)
                ' Only a file whose first line equals this build's Major.Minor.Build is loaded.
                ' Any other version leaves the form unchanged.
                If currentRow(0) = My.Application.Info.Version.Major.ToString() + "." + My.Application.Info.Version.Minor.ToString() + "." + My.Application.Info.Version.Build.ToString() Then
                    Try
                        panelHeader.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try

                    Try
                        panelBody.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try


                    Try
                        panelFooter.BackgroundImage.Dispose()
                    Catch ex As Exception

                    End Try

                    ' The panels are cleared only once the version is accepted, so a file of another
                    ' version leaves the preview images as they were.
                    panelHeader.BackgroundImage = Nothing
                    panelBody.BackgroundImage = Nothing
                    panelFooter.BackgroundImage = Nothing

                    currentRow = MyReader.ReadFields()
                    txtFarsiSkinName.Text = currentRow(0)
                    skinOpened.FaName = currentRow(0)

                    currentRow = MyReader.ReadFields()
                    txtEnSkinName.Text = currentRow(0)
                    skinOpened.EnName = currentRow(0)
                    currentRow = MyReader.ReadFields()
                    txtCreatorName.Text = currentRow(0)
                    skinOpened.CreatorName = currentRow(0)

                    currentRow = MyReader.ReadFields()
                    txtCreatorURL.Text = currentRow(0)
                    skinOpened.CreatorURL = currentRow(0)

                    currentRow = MyReader.ReadFields()
                    ' Only the exact text "Transparent" turns transparency on. Setting Checked may
                    ' raise CheckedChanged, which repaints using colors that are not fully loaded
                    ' yet. The SetSkinColor call after all the colors are read gives the final
                    ' preview.
                    chkTransparent.Checked = IIf(currentRow(0) = "Transparent", True, False)
                    skinOpened.Transparent = chkTransparent.Checked

                    currentRow = MyReader.ReadFields()

                    SplitedValues = Split(currentRow(0), ",")
                    ' The split strings are converted to numbers implicitly. A part outside 0 to
                    ' 255, a non-number or fewer than four parts throws. The error is caught below,
                    ' the load stops and the form is reset to a new skin.
                    lblTransparentColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.TransparentColor = lblTransparentColor.BackColor

                    currentRow = MyReader.ReadFields()
                    ' The image flags go only into skinOpened. Whether a panel actually shows an
                    ' image depends on the PNG being found further down.
                    skinOpened.hasTitleImage = IIf(currentRow(0) = "TitleImage", True, False)

                    currentRow = MyReader.ReadFields()
                    ' CInt throws on text that is not a number, which the Catch handles. Values
                    ' outside None (0) to Zoom (4) become None, so 7 or -1 becomes 0 while 3 stays
                    ' Stretch.
                    currentfield = CInt(currentRow(0))
                    currentfield = CInt(IIf((currentfield < ImageLayout.None) Or (currentfield > ImageLayout.Zoom), ImageLayout.None, currentfield))
                    panelHeader.BackgroundImageLayout = currentfield
                    ' The combo is set to the same value so that the control and the panel agree.
                    cmbTitleImageLayout.SelectedIndex = currentfield
                    skinOpened.TitleImageLayout = currentfield


                    currentRow = MyReader.ReadFields()
                    SplitedValues = Split(currentRow(0), ",")
                    lblTitleColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.TitleFontColor = lblTitleColor.BackColor

                    currentRow = MyReader.ReadFields()
                    SplitedValues = Split(currentRow(0), ",")
                    lblTitleBackColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.TiTleBackColor = lblTitleBackColor.BackColor

                    currentRow = MyReader.ReadFields()
                    skinOpened.hasBodyImage = IIf(currentRow(0) = "BodyImage", True, False)

                    currentRow = MyReader.ReadFields()
                    currentfield = CInt(currentRow(0))
                    currentfield = CInt(IIf((currentfield < ImageLayout.None) Or (currentfield > ImageLayout.Zoom), ImageLayout.None, currentfield))
                    panelBody.BackgroundImageLayout = currentfield
                    cmbBodyImageLayout.SelectedIndex = currentfield
                    skinOpened.BodyImageLayout = currentfield

                    currentRow = MyReader.ReadFields()
                    SplitedValues = Split(currentRow(0), ",")
                    lblBodyColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.BodyFontColor = lblBodyColor.BackColor

                    currentRow = MyReader.ReadFields()
                    SplitedValues = Split(currentRow(0), ",")
                    lblBodyBackColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.BodyBackColor = lblBodyBackColor.BackColor

                    currentRow = MyReader.ReadFields()
                    skinOpened.hasFooterImage = IIf(currentRow(0) = "FooterImage", True, False)

                    currentRow = MyReader.ReadFields()
                    currentfield = CInt(currentRow(0))
                    currentfield = CInt(IIf((currentfield < ImageLayout.None) Or (currentfield > ImageLayout.Zoom), ImageLayout.None, currentfield))
                    panelFooter.BackgroundImageLayout = currentfield
                    cmbFooterImageLayout.SelectedIndex = currentfield
                    skinOpened.FooterImageLayout = currentfield

                    currentRow = MyReader.ReadFields()
                    SplitedValues = Split(currentRow(0), ",")
                    lblFooterBackColor.BackColor = Color.FromArgb(SplitedValues(0), SplitedValues(1), SplitedValues(2), SplitedValues(3))
                    skinOpened.FooterBackColor = lblFooterBackColor.BackColor

                    ' The repaint runs once, after every color and the transparency flag have been
                    ' loaded.
                    SetSkinColor()

                    Datapath = ""

                    ' Each image path is the .jcs file's folder plus the fixed file name. When the
                    ' flag is set but the file is missing, or the flag is not set, the panel is
                    ' left without an image.
                    If skinOpened.hasTitleImage Then
                        Datapath = My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName)
                        If Not (Strings.Right(Datapath, 1) = Path.DirectorySeparatorChar) Then
                            Datapath = Datapath + Path.DirectorySeparatorChar + "header.png"
                        Else
                            Datapath = Datapath + "header.png"
                        End If
                        If My.Computer.FileSystem.FileExists(Datapath) Then
                            ' Recording the loaded path makes it equal to currentSkin's path after
                            ' the copy below, so save skips rewriting this file unless a different
                            ' image is chosen.
                            panelHeader.BackgroundImage = Image.FromFile(Datapath)
                            skinOpened.HeaderPath = Datapath
                        Else
                            panelHeader.BackgroundImage = Nothing
                        End If
                    Else
                        panelHeader.BackgroundImage = Nothing
                    End If

                    If skinOpened.hasBodyImage Then
                        Datapath = My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName)
                        If Not (Strings.Right(Datapath, 1) = Path.DirectorySeparatorChar) Then
                            Datapath = Datapath + Path.DirectorySeparatorChar + "body.png"
                        Else
                            Datapath = Datapath + "body.png"
                        End If
                        If My.Computer.FileSystem.FileExists(Datapath) Then
                            panelBody.BackgroundImage = Image.FromFile(Datapath)
                            skinOpened.BodyPath = Datapath
                        Else
                            panelBody.BackgroundImage = Nothing
                        End If
                    Else
                        panelBody.BackgroundImage = Nothing
                    End If

                    If skinOpened.hasFooterImage Then
                        Datapath = My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName)
                        If Not (Strings.Right(Datapath, 1) = Path.DirectorySeparatorChar) Then
                            Datapath = Datapath + Path.DirectorySeparatorChar + "footer.png"
                        Else
                            Datapath = Datapath + "footer.png"
                        End If
                        If My.Computer.FileSystem.FileExists(Datapath) Then
                            panelFooter.BackgroundImage = Image.FromFile(Datapath)
                            skinOpened.FooterPath = Datapath
                        Else
                            panelFooter.BackgroundImage = Nothing
                        End If
                    Else
                        panelFooter.BackgroundImage = Nothing
                    End If

                    ' SkinPath always ends with the directory separator so file names can be appended directly.
                    skinOpened.SkinPath = My.Computer.FileSystem.GetParentPath(OpenFileDialog1.FileName)
                    ' IIf evaluates both branches and returns an Object, and the result is
                    ' appended to the path string.
                    skinOpened.SkinPath += IIf(Strings.Right(skinOpened.SkinPath, 1) = Path.DirectorySeparatorChar, "", Path.DirectorySeparatorChar)

                    ' From now on a save targets this folder instead of creating a new one.
                    aSkinOpened = True

                    ' currentSkin becomes a copy. Later edits change only currentSkin, while
                    ' skinOpened keeps the loaded paths for comparison at save.
                    currentSkin = skinOpened

                End If
            Catch ex1 As Exception
                ' A short or malformed file stops loading here. The user is told, and the form and
                ' currentSkin are reset to a new skin so that no half-loaded skin is left.
                MsgBox("فایل پوسته معتبر نیست.", MsgBoxStyle.MsgBoxRtlReading Or MsgBoxStyle.MsgBoxRight)
                ' Fields and controls set before the failure have already changed, so a full reset
                ' is needed.
                IntializeVars()
                SetSkinColor()
                Exit Sub
            End Try
        Finally
            ' Finally closes the file even when the Catch above leaves with Exit Sub.
            If Not (MyReader Is Nothing) Then MyReader.Dispose()
        End Try

    End Sub

#End Region
#Region " btnNewSkin_Click "

    ''' <summary>
    ''' Discards all edits and any opened skin, so the next save creates a new folder.
    ''' </summary>
    Private Sub btnNewSkin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewSkin.Click
        IntializeVars()
        SetSkinColor()
    End Sub

#End Region
#Region " chkEnableToolTipHelp_CheckedChanged "

    Private Sub chkEnableToolTipHelp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableToolTipHelp.CheckedChanged
        ' Turns the help tooltips on or off according to the checkbox.
        HelpToolTip.Active = chkEnableToolTipHelp.Checked
    End Sub

#End Region
#Region " lblBody_click "
    ''' <summary>
    ''' Clicking the body preview label opens a web address in the default browser. Failures are
    ''' ignored.
    ''' </summary>
    Private Sub lblBody_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBody.Click
        Try
            System.Diagnostics.Process.Start("http://skins.example")
        Catch ex As Exception

        End Try
    End Sub
#End Region
End Class
