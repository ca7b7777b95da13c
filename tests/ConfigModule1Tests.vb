''' <summary>
''' Exercises Sleep and SystemParametersInfo with xUnit facts. The first times Sleep with a
''' Stopwatch and only requires at least the asked 100 ms to pass. The second makes three calls,
''' passing update-ini and send-change flags and expecting a non-zero result from each. It then
''' reads win.ini from the working directory and checks the wallpaper path, a timeout of 5 * 60 =
''' 300 and an active value of 0.
''' </summary>
Public Class ConfigModule1Tests
    <Fact>
    Sub SleepBlocksForTheMillisecondsAsked()
        Dim watch = Stopwatch.StartNew()
        Sleep(100)
        Assert.True(watch.ElapsedMilliseconds >= 100)
    End Sub

    <Fact>
    Sub SystemParametersInfoSavesWallpaperAndScreenSaverToWinIni()
        Dim flags = SPIF_UPDATEINIFILE Or SPIF_SENDWININICHANGE
        Assert.NotEqual(0, SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, "/home/arcade/pacman.bmp", flags))
        Assert.NotEqual(0, SystemParametersInfo(SPI_SETSCREENSAVETIMEOUT, 5 * 60, "", flags))
        Assert.NotEqual(0, SystemParametersInfo(SPI_SETSCREENSAVEACTIVE, 0, "", flags))
        Dim ini = IO.File.ReadAllText("win.ini")
        Assert.Contains("Wallpaper=/home/arcade/pacman.bmp", ini)
        Assert.Contains("ScreenSaveTimeOut=300", ini)
        Assert.Contains("ScreenSaveActive=0", ini)
    End Sub
End Class
