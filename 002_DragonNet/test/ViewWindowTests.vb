Imports System.Windows.Forms
Imports System.Drawing

''' <summary>The options, profiles, language and Window menu as the main window joins them.</summary>
Public Class ViewWindowTests
    ''' <summary>
    ''' Registry application name for SaveSetting, GetSetting and DeleteSetting below; the asserts
    ''' expect the program to keep its settings under this same name.
    ''' </summary>
    Private Const title As String = "DragonNet"

    <Fact>
    Public Sub AColourSavedWithCloseReachesTheSettingsAndTheNotationAndCancelRestoresIt()
        startProgram()
        ' A colour the notation does not show yet (the settings outlive a run); read before the
        ' engine's answer to the options can redraw the notation.
        Dim chosen As Color = If(ui(Function() mainForm.game.picGame1.BackColor.ToArgb()) = Color.Khaki.ToArgb(), Color.Wheat, Color.Khaki)
        ' Close has to do two things: apply the colour to the notation at once and store it. The
        ' notation's back colour is read in this same ui call.
        Dim notation As Color = ui(Function()
                                       mainForm.showOptions(0, False)
                                       modMain.frmOptions.lblColor(1).BackColor = chosen
                                       modMain.frmOptions.cmdClose.PerformClick()
                                       Return mainForm.game.picGame1.BackColor
                                   End Function)
        Assert.Equal(chosen.ToArgb(), notation.ToArgb())
        Assert.False(ui(Function() modMain.frmOptions.Visible))
        ' The setting holds ColorTranslator.ToOle's number as decimal text, which has red in the
        ' low byte. It is not the ARGB value compared above.
        Assert.Equal(CStr(ColorTranslator.ToOle(chosen)), ui(Function() settings.getValue("options", "lblcolor1")))

        ' Cancel after a change to red must undo the change on the label and leave the notation at
        ' the saved colour. Hide makes sure the form is closed afterwards.
        ui(Sub()
               mainForm.showOptions(0, False)
               modMain.frmOptions.lblColor(1).BackColor = Color.Red
               modMain.frmOptions.cmdCancel.PerformClick()
               modMain.frmOptions.Hide()
           End Sub)
        Assert.Equal(chosen.ToArgb(), ui(Function() modMain.frmOptions.lblColor(1).BackColor.ToArgb()))
        Assert.Equal(chosen.ToArgb(), ui(Function() mainForm.game.picGame1.BackColor.ToArgb()))
    End Sub

    <Fact>
    Public Sub EngineOptionsSavedOnAnotherTabComeBackAsSaved()
        startProgram()
        ' chkOpt is a non-public array field, so it is read through reflection. chk reads the
        ' field again on each call, so it sees a new array once the form rebuilds its check boxes.
        Dim field = GetType(frmOptions).GetField("chkOpt", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Dim chk = Function(n As Integer) CType(field.GetValue(modMain.frmOptions), Windows.Forms.CheckBox())(n)
        ' Use_book is flipped and Use_endgame_databases set the other way, so one of them is on.
        Dim book As Boolean = Not ui(Function() chk(1).Checked)
        Dim old = ui(Function() chk(2))
        ui(Sub()
               mainForm.showOptions(0, False)
               chk(1).Checked = book
               chk(2).Checked = Not book
               modMain.frmOptions.cmdClose.PerformClick()
           End Sub)
        send("options")
        ' The engine answers "options" with opt| lines. The wait ends once chk(2) is a different
        ' CheckBox than old, meaning the boxes were rebuilt from that answer. The assert then
        ' shows the saved values were put back on the new boxes.
        waitFor(Function() chk(2) IsNot Nothing AndAlso chk(2) IsNot old)
        Assert.Equal({book, Not book}, ui(Function() {chk(1).Checked, chk(2).Checked}))
    End Sub

    <Fact>
    Public Sub SwitchingTheProfileReadsThatProfilesOptions()
        startProgram()
        ' Writes a profile list holding only vwtest, plus that profile's own section, named
        ' <profile>-options, with the notation colour as an OLE number.
        SaveSetting(title, "profile", "list", "vwtest")
        SaveSetting(title, "vwtest-options", "lblcolor1", CStr(ColorTranslator.ToOle(Color.Plum)))
        Try
            Dim notation As Color = ui(Function()
                                           ' fillProfiles reloads the toolbar list from the
                                           ' registry so vwtest can be selected. Selecting it is
                                           ' expected to switch the profile, store it as current,
                                           ' and reload the options and the notation.
                                           mainForm.fillProfiles()
                                           mainForm.toolProfile.SelectedItem = "vwtest"
                                           Return mainForm.game.picGame1.BackColor
                                       End Function)
            Assert.Equal(Color.Plum.ToArgb(), notation.ToArgb())
            Assert.Equal("vwtest", ui(Function() settings.profile))
            Assert.Equal("vwtest", GetSetting(title, "profile", "current"))
            Assert.Equal(Color.Plum.ToArgb(), ui(Function() modMain.frmOptions.lblColor(1).BackColor.ToArgb()))
        Finally
            ' Removes both sections and returns to the test profile, reloading its options and the
            ' list, so later tests see the usual state.
            DeleteSetting(title, "profile")
            DeleteSetting(title, "vwtest-options")
            ui(Sub()
                   settings.profile = "test"
                   modMain.frmOptions.loadSettings()
                   mainForm.fillProfiles()
               End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub ALanguageChosenInTheOptionsIsSavedAndTheMenusReadItAfterInitTrans()
        startProgram()
        Try
            ' Any message box raised by the language change is answered with its first button, so
            ' it does not hold up the ui call below.
            whenShown(Function(f) f.GetType().Name = "MessageBoxForm", Sub(f) controls(Of Button)(f).First().PerformClick())
            ui(Sub()
                   mainForm.showOptions(0, False)
                   modMain.frmOptions.cmbLanguage.SelectedIndex = 1
                   modMain.frmOptions.cmdClose.PerformClick()
               End Sub)
            ' Index 1 of cmbLanguage is saved as 2, one above the index. The cleanup below follows
            ' this by saving 1 for index 0.
            Assert.Equal("2", GetSetting(title, "options", "language"))
            ' As the next start reads it; initTrans has loaded every language's texts.
            ui(Sub() language = Val(GetSetting(title, "options", "language", "0")))
            ' tr turns the menu's English text into the language now set. This passes only if the
            ' saved value selects the language whose texts are expected.
            Assert.Equal("Beel&d", ui(Function() tr(mainForm.mnuView.Text)))
        Finally
            ui(Sub()
                   language = enLanguage.english
                   modMain.frmOptions.cmbLanguage.SelectedIndex = 0
               End Sub)
            SaveSetting(title, "options", "language", "1")
        End Try
    End Sub

    <Fact>
    Public Sub EditProfileAddsAProfileThatTheToolbarListShows()
        startProgram()
        Try
            ' Registered before the click: when the profile form appears, the handler adds club
            ' and saves.
            whenShown(Function(f) TypeOf f Is frmProfile, Sub(f)
                                                              CType(f, frmProfile).txtAdd.Text = "club"
                                                              CType(f, frmProfile).cmdAdd.PerformClick()
                                                              CType(f, frmProfile).cmdSave.PerformClick()
                                                          End Sub)
            ' uiAsync does not wait for the click to return, so the profile form can open and be
            ' handled by whenShown. The wait then needs the main form enabled again and club in
            ' the toolbar list.
            uiAsync(Sub() mainForm.toolEditProfile.PerformClick())
            waitFor(Function() mainForm.Enabled AndAlso mainForm.toolProfile.Items.Contains("club"))
        Finally
            ' Deleting the whole profile section drops club and the current-profile entry, and
            ' fillProfiles then shows the list without club.
            DeleteSetting(title, "profile")
            ui(Sub() mainForm.fillProfiles())
        End Try
    End Sub

    <Fact>
    Public Sub ReverseBoardTurnsTheBoardAndChecksTheItem()
        startProgram()
        ui(Sub() mainForm.mnuReverse.PerformClick())
        Try
            ' When reversed, square 1 is drawn lower on screen than square 50, that is, with a
            ' larger Y.
            Assert.True(ui(Function() mainForm.mnuReverse.Checked And board.bd.getLocationCenter(1).Y > board.bd.getLocationCenter(50).Y))
        Finally
            ' This second click in Finally undoes the reversal even if the assert fails. The check
            ' after it expects the normal orientation, with square 1 not below square 50.
            ui(Sub() mainForm.mnuReverse.PerformClick())
        End Try
        Assert.False(ui(Function() mainForm.mnuReverse.Checked Or board.bd.getLocationCenter(1).Y > board.bd.getLocationCenter(50).Y))
    End Sub

    <Fact>
    Public Sub HelpOpensTheHelpPage()
        startProgram()
        Dim log As String = IO.Path.GetTempFileName()
        ' The assert expects the program to have written the address it opened into the file named
        ' by DRAGON_OPEN_LOG.
        Environment.SetEnvironmentVariable("DRAGON_OPEN_LOG", log)
        ui(Sub() mainForm.mnuHelp.PerformClick())
        Assert.EndsWith("/help.html", IO.File.ReadAllText(log).Trim())
    End Sub

    <Fact>
    Public Sub WindowConsoleHidesAndShowsTheConsoleWithItsCheck()
        startProgram()
        ' The start state is read, not assumed, so the test holds whether the console begins shown
        ' or hidden; the two clicks bring it back to that state.
        Dim shown As Boolean = ui(Function() mainForm.engineInterface.Visible)
        ui(Sub() mainForm.mnuConsole.PerformClick())
        Assert.Equal(Not shown, ui(Function() mainForm.engineInterface.Visible))
        Assert.Equal(Not shown, ui(Function() mainForm.mnuConsole.Checked))
        ui(Sub() mainForm.mnuConsole.PerformClick())
        Assert.Equal(shown, ui(Function() mainForm.engineInterface.Visible))
        Assert.Equal(shown, ui(Function() mainForm.mnuConsole.Checked))
    End Sub
End Class
