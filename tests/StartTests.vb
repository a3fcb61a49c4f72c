<Collection("PassX")>
Public Class StartTests

    <Fact>
    Public Sub StartCreatesSettingsAndANewDocument()
        Start()

        Assert.StartsWith("; PassX Settings:", File.ReadAllText(strSettings))
        Assert.True(Directory.Exists(strFolder & "Updates") AndAlso Directory.Exists(strFolder & "Documents"))
        Assert.Equal("PassX - [Untiled]", Ui(Function() wndMain.Text))
        Assert.True(Ui(Function() wndMain.rbMixture.Checked AndAlso wndMain.chkCIncludeLetters.Checked AndAlso wndMain.rbStringLeave.Checked AndAlso wndMain.rbWordFirst.Checked))
        Assert.Equal(60, wndMain.intMaxPasswords)
    End Sub

End Class
