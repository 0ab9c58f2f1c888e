Imports JalaliCalendarSkinCreator

''' <summary>
''' Drives the skin creator form as a user would and checks both what it shows and what it writes to
''' the Created Skins folder beside its assembly. Every test starts with that folder removed and a
''' fresh temporary image folder, so saved skins never carry over between tests. Helpers pair each
''' click with an answer for the dialog it opens: a colour is set on ColorDialog1 before the dialog
''' closes, a path is typed into the file dialog, and message boxes are counted. Images are plain
''' PNGs whose width marks which file ended up in which panel.
''' </summary>
Public Class SkinCreatorTests
    Implements IDisposable

    Private ReadOnly CreatedSkins As String = Path.Combine(Path.GetDirectoryName(GetType(frmMain).Assembly.Location), "Created Skins")
    ''' <summary>
    ''' Source images and hand-written skins live in the temp folder, apart from the output folder
    ''' the form writes to.
    ''' </summary>
    Private ReadOnly Images As String = Path.Combine(Path.GetTempPath(), "skin-creator-tests")
    Private ReadOnly Creator As frmMain

    Public Sub New()
        For Each folder In {CreatedSkins, Images}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Next
        Directory.CreateDirectory(Images)
        Creator = New frmMain()
        Creator.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Creator.Dispose()
    End Sub

    ''' <summary>Writes a small PNG of one colour and returns its path.</summary>
    Private Function Png(ByVal name As String, ByVal width As Integer) As String
        ' The height is fixed and the width is the only thing tests read back, for example 5 for a
        ' title and 6 for a footer in the same test.
        Dim file = Path.Combine(Images, name)
        Using picture As New Bitmap(width, 2)
            Graphics.FromImage(picture).Clear(Color.Green)
            picture.Save(file, Imaging.ImageFormat.Png)
        End Using
        Return file
    End Function

    Private Sub PickColor(ByVal swatch As Label, ByVal choice As Color)
        ' The answer sets the colour before closing with OK, so the form reads it from
        ' ColorDialog1 as if the user had picked it; Click is needed because swatches are labels.
        Assert.Single(Answering(Sub(dialog)
                                    Creator.ColorDialog1.Color = choice
                                    dialog.DialogResult = DialogResult.OK
                                End Sub, Sub() Click(swatch)))
    End Sub

    Private Sub LoadImage(ByVal button As Button, ByVal file As String)
        Assert.Single(Answering(ChooseFile(file), Sub() button.PerformClick()))
    End Sub

    Private Sub OpenSkin(ByVal file As String)
        Assert.Single(Answering(ChooseFile(file), Sub() Creator.btnOpenSkin.PerformClick()))
    End Sub

    Private Sub FillNames(ByVal latinName As String)
        Creator.txtFarsiSkinName.Text = "آبی"
        Creator.txtEnSkinName.Text = latinName
        Creator.txtCreatorName.Text = "Arman"
        Creator.txtCreatorURL.Text = "arman@example.com"
    End Sub

    ''' <summary>Clicks Save and returns how many messages it showed.</summary>
    Private Function SaveSkin() As Integer
        ' OK dismisses any message box, and the IsDisposed check makes sure that neither a refused
        ' nor a completed save closes the form.
        Dim messages = Answering(Reply(DialogResult.OK), Sub() Creator.btnSaveSkin.PerformClick())
        Assert.False(Creator.IsDisposed)
        Return messages.Count
    End Function

    Private Sub AssertColor(ByVal expected As Color, ByVal actual As Color)
        ' ARGB values are compared because Color equality also compares names, so Color.Red would
        ' not equal the same value read back from a file.
        Assert.Equal(expected.ToArgb(), actual.ToArgb())
    End Sub

    Private Sub AssertNewSkin()
        With Creator
            For Each name In {.txtFarsiSkinName, .txtEnSkinName, .txtCreatorName, .txtCreatorURL}
                Assert.Equal("", name.Text)
            Next
            ' Each swatch and the preview part it drives must start on the same default: title
            ' text white on royal blue, body text royal blue on lavender, footer royal blue.
            AssertColor(Color.White, .lblTitleColor.BackColor)
            AssertColor(Color.RoyalBlue, .lblTitleBackColor.BackColor)
            AssertColor(Color.RoyalBlue, .lblBodyColor.BackColor)
            AssertColor(Color.Lavender, .lblBodyBackColor.BackColor)
            AssertColor(Color.RoyalBlue, .lblFooterBackColor.BackColor)
            AssertColor(Color.White, .lblTitle.ForeColor)
            AssertColor(Color.RoyalBlue, .panelHeader.BackColor)
            AssertColor(Color.RoyalBlue, .lblBody.ForeColor)
            AssertColor(Color.Lavender, .panelBody.BackColor)
            AssertColor(Color.RoyalBlue, .panelFooter.BackColor)
            Assert.False(.chkTransparent.Checked)
            ' Layout combos show None and panels use ImageLayout.None, so a new skin saved as is
            ' writes layout index 0.
            For Each layoutBox In {.cmbTitleImageLayout, .cmbBodyImageLayout, .cmbFooterImageLayout}
                Assert.Equal("None", layoutBox.Text)
            Next
            For Each panel In {.panelHeader, .panelBody, .panelFooter}
                Assert.Null(panel.BackgroundImage)
                Assert.Equal(ImageLayout.None, panel.BackgroundImageLayout)
            Next
        End With
    End Sub

    <Fact>
    Public Sub StartsWithTheDefaultColoursLayoutsAndEmptyNames()
        AssertNewSkin()
    End Sub

    <Fact>
    Public Sub ColourSwatchesSetTheSwatchAndThePreviewAndCancelKeepsThem()
        With Creator
            PickColor(.lblTitleColor, Color.Red)
            PickColor(.lblTitleBackColor, Color.Yellow)
            PickColor(.lblBodyColor, Color.Black)
            PickColor(.lblBodyBackColor, Color.Pink)
            PickColor(.lblFooterBackColor, Color.Brown)
            .chkTransparent.Checked = True
            PickColor(.lblTransparentColor, Color.Cyan)

            AssertColor(Color.Red, .lblTitle.ForeColor)
            AssertColor(Color.Yellow, .panelHeader.BackColor)
            AssertColor(Color.Black, .lblBody.ForeColor)
            AssertColor(Color.Pink, .panelBody.BackColor)
            AssertColor(Color.Brown, .panelFooter.BackColor)
            AssertColor(Color.Cyan, .lblTransparentColor.BackColor)

            ' Cancel must keep the previous colour even though ColorDialog1 was changed, so the
            ' form reads the dialog's colour only on OK.
            Assert.Single(Answering(Sub(dialog)
                                        .ColorDialog1.Color = Color.Green
                                        dialog.DialogResult = DialogResult.Cancel
                                    End Sub, Sub() Click(.lblTitleBackColor)))
            AssertColor(Color.Yellow, .lblTitleBackColor.BackColor)
            AssertColor(Color.Yellow, .panelHeader.BackColor)
        End With
    End Sub

    <Fact>
    Public Sub TransparencyShowsItsSwatchAndSeesThroughSectionsOfItsColour()
        With Creator
            .chkTransparent.Checked = True
            Assert.True(.lblTransparentColor.Visible)
            Assert.True(.Label13.Visible)
            ' Royal blue matches the default header and footer backgrounds, so those panels take
            ' the form's own background and look see-through, while the lavender body keeps its
            ' colour.
            PickColor(.lblTransparentColor, Color.RoyalBlue)
            Assert.Equal(.BackColor, .panelHeader.BackColor)
            Assert.Equal(.BackColor, .panelFooter.BackColor)
            AssertColor(Color.Lavender, .panelBody.BackColor)

            .chkTransparent.Checked = False
            Assert.False(.lblTransparentColor.Visible)
            Assert.False(.Label13.Visible)
            ' Unchecking restores the header's stored colour instead of leaving the see-through
            ' one.
            AssertColor(Color.RoyalBlue, .panelHeader.BackColor)
        End With
    End Sub

    <Fact>
    Public Sub ImagesLoadIntoTheirPanelsAndXRemovesThemAndLayoutsApply()
        With Creator
            ' Each tuple holds the load button, delete button, layout combo and panel of one
            ' section.
            Dim sections = {(.btnLoadTitleImage, .btnDeleteTitleImage, .cmbTitleImageLayout, .panelHeader),
                            (.btnLoadBodyImage, .btnDeleteBodyImage, .cmbBodyImageLayout, .panelBody),
                            (.btnLoadFooterImage, .btnDeleteFooterImage, .cmbFooterImageLayout, .panelFooter)}
            For Each section In sections
                LoadImage(section.Item1, Png(section.Item4.Name & ".png", 7))
                Assert.Equal(7, section.Item4.BackgroundImage.Width)
                ' Combo indices 0 to 4 map straight onto the ImageLayout values None, Tile,
                ' Center, Stretch and Zoom.
                For index = 0 To 4
                    section.Item3.SelectedIndex = index
                    Assert.Equal(CType(index, ImageLayout), section.Item4.BackgroundImageLayout)
                Next
                section.Item2.PerformClick()
                Assert.Null(section.Item4.BackgroundImage)
            Next
        End With
    End Sub

    <Fact>
    Public Sub SaveRefusesIncompleteOrForbiddenNamesAndAnExistingSkin()
        ' Each spoiler breaks one requirement on an otherwise valid set of names: a blank field
        ' here, or a forbidden file-name character below.
        Dim spoilers As New List(Of Action) From {
            Sub() Creator.txtFarsiSkinName.Text = "",
            Sub() Creator.txtEnSkinName.Text = "",
            Sub() Creator.txtCreatorName.Text = "",
            Sub() Creator.txtCreatorURL.Text = ""}
        ' The doubled quote is a single quote character, so nine characters each give two
        ' spoilers, one per skin name.
        For Each forbidden In "/\:*?<>|"""
            spoilers.Add(Sub() Creator.txtFarsiSkinName.Text &= forbidden)
            spoilers.Add(Sub() Creator.txtEnSkinName.Text &= forbidden)
        Next
        For Each spoil In spoilers
            FillNames("Blue")
            spoil()
            ' Every refused save shows exactly one message and creates nothing under Created
            ' Skins.
            Assert.Equal(1, SaveSkin())
            Assert.True(Not Directory.Exists(CreatedSkins) OrElse Directory.GetFileSystemEntries(CreatedSkins).Length = 0)
        Next

        ' A folder already named after the Latin skin name blocks saving, and that folder stays
        ' empty.
        Directory.CreateDirectory(Path.Combine(CreatedSkins, "Blue"))
        FillNames("Blue")
        Assert.Equal(1, SaveSkin())
        Assert.Empty(Directory.GetFileSystemEntries(Path.Combine(CreatedSkins, "Blue")))
    End Sub

    <Fact>
    Public Sub SaveWritesANewSkinFolderWithItsDataAndImages()
        With Creator
            FillNames("Blue")
            .chkTransparent.Checked = True
            LoadImage(.btnLoadTitleImage, Png("title.png", 5))
            LoadImage(.btnLoadFooterImage, Png("footer.png", 6))
            .cmbFooterImageLayout.SelectedIndex = 3
            Assert.Equal(0, SaveSkin())
        End With

        Dim skin = Path.Combine(CreatedSkins, "Blue")
        ' SkinData.jcs has a fixed line order: version, both skin names, the two creator fields,
        ' the transparency flag and colour, then for each section an image flag, a layout index
        ' and its colours, all written as A,R,G,B. The transparent colour is the swatch's unpicked
        ' starting value; footer layout 3 comes from the combo, while title and body keep 0.
        Assert.Equal({"1.4.4", "آبی", "Blue", "Arman", "arman@example.com", "Transparent", "255,218,112,214",
                      "TitleImage", "0", "255,255,255,255", "255,65,105,225",
                      "NoBodyImage", "0", "255,65,105,225", "255,230,230,250",
                      "FooterImage", "3", "255,65,105,225"}, File.ReadAllLines(Path.Combine(skin, "SkinData.jcs")))
        Using header = Image.FromFile(Path.Combine(skin, "header.png")), footer = Image.FromFile(Path.Combine(skin, "footer.png"))
            Assert.Equal(5, header.Width)
            Assert.Equal(6, footer.Width)
        End Using
        ' With no body image no body.png is written; loaded images are saved as header.png and
        ' footer.png.
        Assert.False(File.Exists(Path.Combine(skin, "body.png")))
    End Sub

    <Fact>
    Public Sub SavingAnOpenedSkinKeepsUnchangedImagesDropsRemovedOnesAndWritesNewOnes()
        FillNames("Blue")
        LoadImage(Creator.btnLoadTitleImage, Png("title.png", 5))
        LoadImage(Creator.btnLoadBodyImage, Png("body.png", 6))
        Assert.Equal(0, SaveSkin())
        Dim skin = Path.Combine(CreatedSkins, "Blue")
        ' Stamping header.png with a fixed old time lets the later check prove that the second
        ' save did not rewrite it.
        Dim unchanged = New DateTime(2001, 1, 1, 0, 0, 0, DateTimeKind.Utc)
        File.SetLastWriteTimeUtc(Path.Combine(skin, "header.png"), unchanged)

        OpenSkin(Path.Combine(skin, "SkinData.jcs"))
        Creator.btnDeleteBodyImage.PerformClick()
        LoadImage(Creator.btnLoadFooterImage, Png("footer.png", 7))
        Creator.txtCreatorName.Text = "Someone else"
        ' No message appears: resaving the opened skin is not refused as an existing folder.
        Assert.Equal(0, SaveSkin())

        ' Still only one folder, so the save went back into the opened skin's folder.
        Assert.Equal({"Blue"}, Directory.GetDirectories(CreatedSkins).Select(AddressOf Path.GetFileName))
        Assert.Equal(unchanged, File.GetLastWriteTimeUtc(Path.Combine(skin, "header.png")))
        Assert.False(File.Exists(Path.Combine(skin, "body.png")))
        Assert.True(File.Exists(Path.Combine(skin, "footer.png")))
        Dim data = File.ReadAllLines(Path.Combine(skin, "SkinData.jcs"))
        ' Indices 3, 7, 11 and 15 hold the creator name and the three image flags, in the line
        ' order a new save writes.
        Assert.Equal({"Someone else", "TitleImage", "NoBodyImage", "FooterImage"}, {data(3), data(7), data(11), data(15)})
    End Sub

    <Fact>
    Public Sub OpenFillsTheFormFromASkinOfThisVersionOnly()
        ' The title background equals the transparent colour, body layout 9 lies outside the
        ' combo's range, and the body is flagged as having an image though no body.png exists.
        Dim data = {"1.4.4", "سبز", "Green", "Arman", "arman@example.com", "Transparent", "255,0,128,0",
                    "TitleImage", "2", "255,1,2,3", "255,0,128,0",
                    "BodyImage", "9", "255,4,5,6", "255,7,8,9",
                    "NoFooterImage", "4", "255,10,11,12"}
        ' Only header.png sits beside this data file, so only the title image can load.
        Png("header.png", 5)
        File.WriteAllLines(Path.Combine(Images, "SkinData.jcs"), data)
        Dim otherVersion = Path.Combine(Images, "other")
        Directory.CreateDirectory(otherVersion)
        ' The same data with a different version on its first line, which the form must ignore.
        data(0) = "1.4.3"
        File.WriteAllLines(Path.Combine(otherVersion, "SkinData.jcs"), data)

        LoadImage(Creator.btnLoadTitleImage, Png("title.png", 7))
        OpenSkin(Path.Combine(otherVersion, "SkinData.jcs"))
        ' Width 7 is the image loaded before, so opening the other-version skin changed nothing;
        ' once that image is removed, the whole form must equal a new skin.
        Assert.Equal(7, Creator.panelHeader.BackgroundImage.Width)
        Creator.btnDeleteTitleImage.PerformClick()
        AssertNewSkin()

        OpenSkin(Path.Combine(Images, "SkinData.jcs"))
        With Creator
            Assert.Equal({"سبز", "Green", "Arman", "arman@example.com"}, {.txtFarsiSkinName.Text, .txtEnSkinName.Text, .txtCreatorName.Text, .txtCreatorURL.Text})
            Assert.True(.chkTransparent.Checked)
            AssertColor(Color.FromArgb(0, 128, 0), .lblTransparentColor.BackColor)
            AssertColor(Color.FromArgb(1, 2, 3), .lblTitleColor.BackColor)
            AssertColor(Color.FromArgb(4, 5, 6), .lblBodyColor.BackColor)
            AssertColor(Color.FromArgb(7, 8, 9), .panelBody.BackColor)
            AssertColor(Color.FromArgb(10, 11, 12), .panelFooter.BackColor)
            ' The title background matches the transparent colour, so the header shows the form's
            ' own background.
            Assert.Equal(.BackColor, .panelHeader.BackColor)
            ' Layout 2 gives Center and 4 gives Zoom, while the out-of-range 9 falls back to None.
            Assert.Equal({"Center", "None", "Zoom"}, {.cmbTitleImageLayout.Text, .cmbBodyImageLayout.Text, .cmbFooterImageLayout.Text})
            Assert.Equal(5, .panelHeader.BackgroundImage.Width)
            ' The body is flagged as having an image but has no body.png, and the footer is
            ' flagged NoFooterImage, so both panels stay empty.
            Assert.Null(.panelBody.BackgroundImage)
            Assert.Null(.panelFooter.BackgroundImage)
        End With
    End Sub

    <Fact>
    Public Sub NewSkinResetsEverything()
        With Creator
            FillNames("Blue")
            PickColor(.lblBodyBackColor, Color.Pink)
            .chkTransparent.Checked = True
            LoadImage(.btnLoadBodyImage, Png("body.png", 6))
            .cmbBodyImageLayout.SelectedIndex = 1
            ' New must undo names, colours, transparency, images and layouts alike.
            .btnNewSkin.PerformClick()
        End With
        AssertNewSkin()
    End Sub

    <Fact>
    Public Sub HelpCheckboxTurnsTheTooltipsOffAndOn()
        ' HelpToolTip.Active follows the checkbox both ways.
        Creator.chkEnableToolTipHelp.Checked = False
        Assert.False(Creator.HelpToolTip.Active)
        Creator.chkEnableToolTipHelp.Checked = True
        Assert.True(Creator.HelpToolTip.Active)
    End Sub

    <Fact>
    Public Sub SiteLinkKeepsTheProgramRunningWhereTheDesktopCannotOpenIt()
        ' Clicking lblBody opens the site link, and the form must still be visible afterwards even
        ' where the desktop cannot open the link.
        Click(Creator.lblBody)
        Assert.True(Creator.Visible)
    End Sub
End Class
