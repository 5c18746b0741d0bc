Imports belnelor

' The update check and the ads: the servers are not here, so the page text is given.
Public Class UpdateTests

    <Fact>
    Public Sub OnlyANewerVersionShowsTheLink()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        ' Only a version later than AppVersion_String returns True; an equal, older or missing
        ' version gives False.
        Assert.True(Form.IsNewerVersion("Latest version: 20991231"))
        Assert.False(Form.IsNewerVersion("Latest version: " & AppVersion_String))
        Assert.False(Form.IsNewerVersion("Latest version: 20080101"))
        Assert.False(Form.IsNewerVersion("no version here"))
    End Sub

    <Fact>
    Public Sub TheShownLinkIsInFrontOfTheLogo()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.LinkLabelNewVersion.Visible = True
        ' This is the link's centre in PanelButtons coordinates. GetChildAtPoint returns the
        ' topmost visible child there, so the link must sit above the logo.
        Dim Middle_Point As New System.Drawing.Point(Form.LinkLabelNewVersion.Left + Form.LinkLabelNewVersion.Width \ 2, Form.LinkLabelNewVersion.Top + Form.LinkLabelNewVersion.Height \ 2)
        Assert.Same(Form.LinkLabelNewVersion, Form.PanelButtons.GetChildAtPoint(Middle_Point, GetChildAtPointSkip.Invisible))
        Form.LinkLabelNewVersion.Visible = False
    End Sub

    <Fact>
    Public Sub AdsAreNotShownWhilePausedOrDisabled()
        Dim Form As MainForm = MainFormTests.ShownMainForm()
        Form.WebBrowserAds.Visible = True
        ' Pausing on its own hides the ad browser on a tick.
        isPauseAds_Boolean = True
        Form.TimerAdsShow_Tick(Form.TimerAdsShow, EventArgs.Empty)
        Assert.False(Form.WebBrowserAds.Visible)
        isPauseAds_Boolean = False
        Form.WebBrowserAds.Visible = True
        ' Disabling ads hides it too; both flags are reset so that later tests see ads allowed.
        MainControlsSet.DisableAds_Boolean = True
        Form.TimerAdsShow_Tick(Form.TimerAdsShow, EventArgs.Empty)
        Assert.False(Form.WebBrowserAds.Visible)
        MainControlsSet.DisableAds_Boolean = False
    End Sub
End Class
