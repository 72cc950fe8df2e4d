Imports System.Configuration
Imports ComponentFactory.Krypton.Toolkit
Imports Formula_Builder_For_Microsoft_Word_2010
Imports Microsoft.Office.Tools.Ribbon
Imports Xunit

''' <summary>Default Settings (both editions) and the ribbon's saved choices: what is saved is what
''' the tools and the ribbon then start with.</summary>
Public Class DefaultSettingsTests

    <Fact>
    Public Sub DefaultSettings_Accounting_SavesTheNumericFormatterDefaults()
        Dim saved = SaveSettings()
        Try
            Open("")
            Click("wdFTWDefault")
            Dim form = OpenForm("DefaultForm")
            Assert.NotNull(form)
            ' The Numeric Formatter's group: use the settings below, then choose from its drop buttons.
            Run(Sub() Find(Of RadioButton)(form, "NF_Radio_F").PerformClick())
            ' Choose returns the clicked menu item's own text, so fmt and dec hold whatever the
            ' form shows for those items, and the checks below compare the saved settings with
            ' that text rather than with fixed strings.
            Dim dec = Choose(form, "NF_DFDropDown", "KryptonContextMenuItem8")
            Dim fmt = Choose(form, "NF_NFDropDown", "KryptonContextMenuItem5")
            Run(Sub() Find(Of TextBox)(form, "NF_TextBox").Text = "#,##0.000")
            Dim s = Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
            ' Clicking NF_Radio_F is expected to leave NF_Q1 False.
            Assert.False(s.NF_Q1)
            ' The three settings are compared as one array in the order format, decimals, numeric
            ' string, so a failure shows all three values together.
            Assert.Equal({fmt, dec, "#,##0.000"}, {s.NumericFormat_NF, s.DecimalSetting_NF, s.NumericString_NF})
            ' Saving the defaults must not raise any message.
            Assert.Empty(Messages)

            ' A one-row table gives the Numeric Formatter a cell to work on; selecting cell (1, 2)
            ' before the click lets its form open on the saved defaults.
            Open("A|1")
            Run(Sub() Sel().SelectCell(Doc().Tables(1), 1, 2))
            Click("wdNumFormat")
            Dim nf = OpenForm("NumericFormatForm")
            ' ToolFormat reads the tool's controls in the same order as the settings array above,
            ' so equality means the tool started from exactly what was saved.
            Assert.Equal({fmt, dec, "#,##0.000"}, ToolFormat(nf, "NumFormatComboBox"))
        Finally
            ' The snapshot is written back even when an assertion fails, so later tests start from
            ' the same stored values.
            RestoreSettings(saved)
        End Try
    End Sub

    <Fact>
    Public Sub DefaultSettings_OtherEdition_SavesTheFormulaBuilderDefaults()
        Dim saved = SaveSettings()
        ' The edition name is captured before the Try so the Finally can put it back after the
        ' test forces "Basic Edition".
        Dim edition = Run(Function() StartUpModule.myEditionName)
        Try
            Run(Sub() StartUpModule.myEditionName = "Basic Edition")
            Open("")
            Click("wdFTWDefault2")
            Dim form = OpenForm("FBDefaultForm")
            Assert.NotNull(form)
            ' The _FB settings, not the last used format, and the drop buttons enabled.
            Run(Sub() Find(Of RadioButton)(form, "FB_CA_Radio_F").PerformClick())
            Run(Sub() Find(Of RadioButton)(form, "FB_Radio_F").PerformClick())
            Dim fmt = Choose(form, "FB_NFDropDown", "KryptonContextMenuItem2")
            Dim dec = Choose(form, "FB_DFDropDown", "KryptonContextMenuItem8")
            ' The second format item with a decimal text Val reads as 0: myNumFormatArray(1, 0), "0".
            Dim s = Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
            ' FB_Radio_F is expected to leave FB_Q1 False.
            Assert.False(s.FB_Q1)
            Assert.Equal({fmt, dec, "0"}, {s.NumericFormat_FB, s.DecimalSetting_FB, s.NumericString_FB})
            Assert.Empty(Messages)

            Open("A|1")
            Run(Sub() Sel().SelectCell(Doc().Tables(1), 1, 2))
            Click("wdFormBuild")
            ' The Formula Builder's format button is NumFormatComboBox1, so ToolFormat is pointed
            ' at that name here.
            Assert.Equal({fmt, dec, "0"}, ToolFormat(OpenForm("FormulaBuilderForm"), "NumFormatComboBox1"))
        Finally
            ' The edition is restored before the settings, so both are back to their prior values
            ' when the test ends.
            Run(Sub() StartUpModule.myEditionName = edition)
            RestoreSettings(saved)
        End Try
    End Sub

    <Fact>
    Public Sub RibbonLoad_RestoresTheChoicesOfTheDropDownsAndTheNumericString()
        Dim saved = SaveSettings()
        Try
            Open("")
            Run(Sub()
                    ' The four choices go through the Perform calls, as a user's choices would;
                    ' the plain assignments below only reset what the controls show, so the values
                    ' asserted afterwards can come only from the reload.
                    DropDown("FunctionDropDown").PerformSelect("AVERAGE")
                    DropDown("DecimalDropDown").PerformSelect("2")
                    DropDown("NumericDropDown").PerformSelect("Custom")
                    Box().PerformTextChange("0.0%")
                    ' A fresh ribbon: first items, empty box; then the reload.
                    For Each name In {"FunctionDropDown", "DecimalDropDown", "NumericDropDown"}
                        DropDown(name).SelectedItem = DropDown(name).Items(0)
                    Next
                    Box().Text = ""
                    ' RaiseLoad is non-public on RibbonBase, so reflection invokes it on the first
                    ' loaded ribbon to run its load handling again, as a freshly started ribbon
                    ' would.
                    GetType(RibbonBase).GetMethod("RaiseLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(WordHost.Loader.Ribbons(0), Nothing)
                End Sub)
            Assert.Equal({"AVERAGE", "2", "Custom", "0.0%"}, Run(Function() {DropDown("FunctionDropDown").SelectedItem.Label, DropDown("DecimalDropDown").SelectedItem.Label, DropDown("NumericDropDown").SelectedItem.Label, Box().Text}))
        Finally
            ' The ribbon is put back to SUM, Standard and 0 through the same Perform calls, and
            ' only then does RestoreSettings overwrite whatever those choices stored, so the
            ' snapshot wins.
            Run(Sub()
                    DropDown("FunctionDropDown").PerformSelect("SUM")
                    DropDown("NumericDropDown").PerformSelect("Standard")
                    DropDown("DecimalDropDown").PerformSelect("0")
                End Sub)
            RestoreSettings(saved)
        End Try
    End Sub

    ''' <summary>Focuses a drop button and clicks an item of its menu, as the user does; the item's text.</summary>
    Private Shared Function Choose(form As Form, dropButton As String, item As String) As String
        ' The drop button is focused before the item is clicked, the state a real click on that
        ' button would leave.
        Return Run(Function()
                       Find(Of Button)(form, dropButton).Focus()
                       ' The menu item is fetched as a property by name; both Public and NonPublic
                       ' flags are passed so the lookup works whichever access the member has.
                       Dim menuItem = CType(form.GetType().GetProperty(item, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public).GetValue(form), KryptonContextMenuItem)
                       menuItem.PerformClick()
                       Return menuItem.Text
                   End Function)
    End Function

    ''' <summary>A tool form's format, decimals and numeric string.</summary>
    Private Shared Function ToolFormat(form As Form, formatButton As String) As String()
        ' The decimals control is found as a Button despite its name; the array order matches the
        ' one the tests use for the settings.
        Return Run(Function() {Find(Of Button)(form, formatButton).Text, Find(Of Button)(form, "DecimalsComboBox").Text, Find(Of TextBox)(form, "NumericFormatString").Text})
    End Function

    Private Shared Function DropDown(name As String) As RibbonDropDownImpl
        Return CType(WordHost.Loader.Control(name), RibbonDropDownImpl)
    End Function

    Private Shared Function Box() As RibbonEditBoxImpl
        Return CType(WordHost.Loader.Control("NumericStringBox"), RibbonEditBoxImpl)
    End Function

    Private Shared Function SaveSettings() As Dictionary(Of String, Object)
        Dim s = Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
        ' Every settings property is read by name into the dictionary, giving RestoreSettings a
        ' full snapshot to write back.
        Return Run(Function() s.Properties.Cast(Of SettingsProperty)().ToDictionary(Function(p) p.Name, Function(p) s(p.Name)))
    End Function

    Private Shared Sub RestoreSettings(saved As Dictionary(Of String, Object))
        Dim s = Formula_Builder_for_Microsoft_Word_2007.MySettings.Default
        Run(Sub()
                ' Open forms are closed before any value is written, so whatever they do on
                ' closing happens before the restore and not after it.
                CloseForms()
                For Each kv In saved
                    s(kv.Key) = kv.Value
                Next
                ' Save persists the restored values, because the tests above store their changes
                ' as well.
                s.Save()
            End Sub)
    End Sub
End Class
