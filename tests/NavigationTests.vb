Imports synoTro

Public Class NavigationTests
    Inherits ProgramTest

    ''' <summary>
    ''' Each test gets its own main window, shown in the constructor. DoEvents lets the window
    ''' finish showing before controls are searched.
    ''' </summary>
    Private ReadOnly main As frmMain = NewMainForm()

    Public Sub New()
        main.Show()
        Application.DoEvents()
    End Sub

    Private Function Find(Of T As Control)(ByVal name As String) As T
        Return FindIn(Of T)(main, name)
    End Function

    ''' <summary>
    ''' The search is depth-first and returns the first visible control of type T with the given
    ''' name. Hidden controls are skipped, but their children are still searched, and Nothing comes
    ''' back when no control matches.
    ''' </summary>
    Private Shared Function FindIn(Of T As Control)(ByVal root As Control, ByVal name As String) As T
        For Each c As Control In root.Controls
            If c.Name = name AndAlso TypeOf c Is T AndAlso c.Visible Then Return DirectCast(c, T)
            Dim inner As T = FindIn(Of T)(c, name)
            If inner IsNot Nothing Then Return inner
        Next
        Return Nothing
    End Function

    Private Sub Click(ByVal name As String)
        Find(Of Button)(name).PerformClick()
        ' DoEvents handles the messages the click posted, so the caption and documents are up to
        ' date for the asserts.
        Application.DoEvents()
    End Sub

    Private ReadOnly Property Caption As String
        Get
            Return Find(Of Label)("CaptionLabel").Text
        End Get
    End Property

    <Fact>
    Public Sub HomeTilesReachTheirTargetsAndBackReturnsHome()
        Assert.IsType(Of TileMenuControl)(main.HomeDocument.Control)
        Assert.Equal(main.HomePage.Caption, Caption)

        ' tiAziende leads to the main tile container, where the readings tile's button is then
        ' found by its name.
        Click("tiAziende")
        Assert.Equal(main.MainTileContainer.Caption, Caption)
        Click(main.ReadingsTile.Name)
        Assert.Equal(main.ReadingsPage.Caption, Caption)
        Click("BackButton")
        Assert.Equal(main.HomePage.Caption, Caption)

        Click("tiUtenti")
        Assert.IsType(Of LicenseStatusPanel)(main.ReadingsDocument.Control)
        Click("BackButton")
        Assert.Equal(main.HomePage.Caption, Caption)
    End Sub

    <Fact>
    Public Sub LicencePanelIsRefreshedOnEachVisit()
        Click("tiUtenti")
        Dim panel = DirectCast(main.ReadingsDocument.Control, LicenseStatusPanel)
        Assert.StartsWith("Stato della Licenza: INVALIDA'", panel.LabelControl1.Text)
        ' Blanking the label shows that the second visit sets the text again rather than just
        ' showing the old panel.
        panel.LabelControl1.Text = String.Empty
        Click("BackButton")
        Click("tiUtenti")
        Assert.StartsWith("Stato della Licenza: INVALIDA'", panel.LabelControl1.Text)
    End Sub

    <Fact>
    Public Sub ChildFormTilesOpenEachFormOnceAndFreeTheSlotOnClose()
        Click("tiDbaseUpdates")
        ' A second click must not open a second frmLetture.
        Click("tiDbaseUpdates")
        Click("tiSoftwareUpdates")
        Assert.Single(Application.OpenForms.OfType(Of frmLetture)())
        Assert.Single(Application.OpenForms.OfType(Of frmSettings)())

        Application.OpenForms.OfType(Of frmLetture)().Single().Close()
        ' DoEvents lets the close finish, so the slot is free before the tile is clicked again.
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of frmLetture)())
        Click("tiDbaseUpdates")
        Assert.Single(Application.OpenForms.OfType(Of frmLetture)())
    End Sub

    <Fact>
    Public Sub HomePageButtonExitsTheProgram()
        Dim stillOpen As Boolean = False
        main.Hide()
        ' Application.Run shows main again, and the first step presses PageButton, which must end
        ' the run. The second step runs only if the window stayed open; it records that and closes
        ' the window so the test cannot hang.
        Ui.WhenShown(Of frmMain)(Sub(f) Find(Of Button)("PageButton").PerformClick())
        Ui.WhenShown(Of frmMain)(Sub(f)
                                     stillOpen = True
                                     f.Close()
                                 End Sub)
        Application.Run(main)
        Assert.False(stillOpen)
    End Sub
End Class
