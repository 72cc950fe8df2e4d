Imports Formula_Builder_For_Microsoft_Word_2010
Imports Xunit

''' <summary>The start, the licence and the purchase: the add-in as the trial left it.</summary>
Public Class StartupTests

    Private Shared Function Visible(name As String) As Boolean
        Return Run(Function() CType(WordHost.Loader.Control(name), Microsoft.Office.Tools.Ribbon.RibbonComponent).Visible)
    End Function

    <Fact>
    Public Sub Startup_ShowsTheExpiryNoticeOnceADayAndOnlyThePurchaseGroup()
        Host.Start()
        Assert.Contains("ExpireForm", StartupForms)
        Assert.True(Visible("BuyRibbonGroup"))
        Assert.False(Visible("FormulaRibbonGroup"))
        Assert.False(Visible("TableRibbonGroup"))
        Assert.False(Visible("ToolsRibbonGroup"))
        Assert.False(Visible("HelpRibbonGroup"))
        Assert.Equal(BuyPage, Run(Function() OtherMacros.RegNowBuyURL))

        ' The day's notice is recorded, so a second check the same day shows none.
        Dim ini = New IniFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\FRT\FRT.INI")
        Assert.Equal(CStr(Date.Today), ini.GetString("AE_Settings", "TrialNoticeDate", "(none)"))
        Open("")
        Run(Sub() StartUpModule.TrialVersionCheck())
        Assert.Null(OpenForm("ExpireForm"))
        Assert.False(Visible("FormulaRibbonGroup"))
    End Sub

    <Fact>
    Public Sub EnterRegistrationCode_RefusesAWrongOrEmptyCodeAndWritesNothing()
        Open("")
        Click("RegCodeButton")
        Dim form = OpenForm("EnterRegistrationCode")
        For Each code In {"AE-WRONG-CODE", ""}
            Run(Sub() Find(Of TextBox)(form, "RegCodeTextBox").Text = code)
            Press(form, "EnterCodeButton")
        Next
        Assert.Equal(2, Messages.Where(Function(m) m.Contains("Incorrect code - Please Re-Enter")).Count())
        Assert.Null(Microsoft.Win32.Registry.GetValue(ProductKey, "InstallCode", Nothing))
        Assert.False(Visible("FormulaRibbonGroup"))
    End Sub

    <Fact>
    Public Sub AboutAndTrialNotice_ShowTheVersionSerialAndTrialText()
        Open("")
        Click("wdFTWAbout")
        Dim about = OpenForm("AboutForm")
        Assert.Equal("for Word 2010- Version 2.5.0.0", Find(Of Label)(about, "WordVersionLabel").Text)
        Assert.Equal("Serial No.: VELVIVAN-12262010-Accounting", Find(Of Label)(about, "SerialNoLabel").Text)
        Open("")
        Click("TrialDaysButton2")
        Dim notice = OpenForm("TrialExpirationNotice")
        Assert.Contains("30 days after installation", Find(Of TextBox)(notice, "TrialVersionTextBox").Text)
        Assert.Equal("", Find(Of TextBox)(notice, "DaysLeftTextBox").Text)
    End Sub
End Class
