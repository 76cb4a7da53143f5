Imports System.Reflection

''' <summary>
''' Checks lookups from the provider items in the main and context menus, the search history and its
''' window, and CleanString. Each lookup test first calls TracedRun with its own name. When that
''' returns a trace, the test only checks that the trace holds the provider's address followed by
''' the word, and stops. Otherwise it runs the steps through Ui.Run.
''' </summary>
Public Class SearchTests
    <Fact>
    Public Sub ProviderItemChecksItselfInBothMenusAndLooksTheSelectionUp()
        Dim Trace As String = TracedRun("Tests.SearchTests.ProviderItemChecksItselfInBothMenusAndLooksTheSelectionUp")
        If Trace IsNot Nothing Then
            Assert.Contains(":http://www.dict.cc/?s=lexicon]", Trace)
            Return
        End If
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingSearchConfig3 = "http://www.dict.cc/?s="
                   SettingUseEmbeddedBrowser = True
                   SettingUseSearchHistory = True
                   SearchHistory = ""
                   Reader.SplitContainer1.Panel2Collapsed = True
                   Reader.TextBox1.Text = "look up lexicon now"
                   ' In "look up lexicon now" index 8 starts lexicon and 7 characters cover it, so
                   ' the selection is exactly the word searched for.
                   Reader.TextBox1.Select(8, 7)
                   ' Clicking the context-menu item must check the third provider in both menus,
                   ' make it the default, add the word and a new line to the history and, with the
                   ' embedded browser on, open the collapsed browser panel.
                   Reader.SearchThreeToolStripMenuItem1.PerformClick()

                   Assert.Equal(3, SettingDefaultSearchProvider)
                   Assert.True(Reader.SearchThreeToolStripMenuItem.Checked)
                   Assert.True(Reader.SearchThreeToolStripMenuItem1.Checked)
                   Assert.False(Reader.SearchOneToolStripMenuItem.Checked Or Reader.SearchOneToolStripMenuItem1.Checked)
                   Assert.Equal("lexicon" & vbNewLine, SearchHistory)
                   Assert.False(Reader.SplitContainer1.Panel2Collapsed)
               End Sub)
    End Sub

    <Fact>
    Public Sub HistoryWindowListsTheWordsLookedUpAndLooksOneUpAgain()
        Dim Trace As String = TracedRun("Tests.SearchTests.HistoryWindowListsTheWordsLookedUpAndLooksOneUpAgain")
        If Trace IsNot Nothing Then
            Assert.Contains(":http://en.wiktionary.org/wiki/beta]", Trace)
            Return
        End If
        Ui.Run(Sub()
                   Dim Reader As Osmosis.frmMain = StartReader()
                   SettingDefaultSearchProvider = 1
                   SettingSearchConfig1 = "http://en.wiktionary.org/wiki/"
                   SettingUseEmbeddedBrowser = True
                   SettingUseSearchHistory = True
                   SearchHistory = ""
                   SearchFor("alpha")
                   ' The comma is kept in the history, although the address the traced run checks
                   ' ends in beta with no comma.
                   SearchFor("beta,")
                   Reader.SearchHistoryToolStripMenuItem.PerformClick()

                   Dim History As Osmosis.frmSearchHistory = Osmosis.My.MyProject.Forms.frmSearchHistory
                   Assert.Equal("alpha" & vbNewLine & "beta," & vbNewLine, History.TextBox1.Text)
                   Assert.Equal(Reader.TextBox1.Font, History.TextBox1.Font)
                   ' vbNewLine is two characters, so "alpha" and its new line fill offsets 0 to 6,
                   ' and Select(7, 5) takes "beta,".
                   History.TextBox1.Select(7, 5)
                   ' OnDoubleClick is protected, so it is raised by reflection; looking up a word
                   ' already in the list leaves the history unchanged, with no second "beta,".
                   GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(History.TextBox1, {EventArgs.Empty})
                   Assert.Equal("alpha" & vbNewLine & "beta," & vbNewLine, SearchHistory)
                   History.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub CleanStringDropsListedCharactersAndKeepsTheRestInOrder()
        ' The comma, the digits 1 and 2, the hyphen and the exclamation mark are dropped while the
        ' space stays; in the second case only the double quote goes and the accented letters
        ' stay.
        Assert.Equal("Hello world", CleanString("He,llo 12wo-rld!"))
        Assert.Equal("éñ", CleanString("é""ñ"))
        Assert.Equal("", CleanString(""))
    End Sub
End Class
