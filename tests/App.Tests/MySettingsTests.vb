''' <summary>
''' Checks the default values of MySettings, and that a user setting saved by one instance reads
''' back in a fresh one beside settings left unset.
''' </summary>
Public Class MySettingsTests

    <Fact>
    Public Sub DefaultGivesServerAddressesAndUserDefaults()
        Dim settings = Global.My.MySettings.Default
        Assert.Equal("http://localhost:3000", settings.MyLocalUrl)
        Assert.Equal("https://test3.valvorix.org.uk", settings.MyTestUrl)
        Assert.Equal("https://www.valvorix.org.uk", settings.MyLiveUrl)
        Assert.True(settings.UpdateSettings)
        Assert.True(settings.UseLibrary)
        Assert.Equal("Transcriptions", settings.LibraryName)
    End Sub

    <Fact>
    Public Sub SavedUserSettingIsReadBackByNewSettingsBesideTheDefaults()
        Dim settings As New Global.My.MySettings()
        settings.MyUserId = "parish-clerk"
        settings.Save()
        Try
            Dim later As New Global.My.MySettings()
            Assert.Equal("parish-clerk", later.MyUserId)
            Assert.Equal("Transcriptions", later.LibraryName)
            ' MyNetworkTrace is never set here, so this shows a default still reads back after a
            ' save.
            Assert.Equal("False", later.MyNetworkTrace)
        Finally
            ' Resets and saves again so later runs start without this user id.
            settings.MyUserId = ""
            settings.Save()
        End Try
    End Sub

End Class
