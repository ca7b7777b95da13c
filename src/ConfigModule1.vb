''' <summary>
''' Holds program-wide state as module-level globals: setting and path strings, a minutes count, the
''' SystemParametersInfo import with its action and flag constants, a record type for one game, and
''' a fixed game array. Module members can be used unqualified anywhere in the project, so every
''' caller shares the same values.
''' </summary>
Module ConfigModule1
    Friend reg As New CRegistry
    Public Wallpaper, TileWallpaper As String
    Public Minutes As Integer
    Public SnapPath As String
    Public FlyerPath As String
    Public MarqPath As String
    ''' <summary>
    ''' The SPIF values are bit flags and can be combined, e.g. SPIF_UPDATEINIFILE Or
    ''' SPIF_SENDWININICHANGE gives 3.
    ''' </summary>
    Public Const SPIF_SENDWININICHANGE = 2
    Public Const SPIF_UPDATEINIFILE = 1
    Public Const SPI_GETSCREENSAVETIMEOUT = 14
    Public Const SPI_SETSCREENSAVETIMEOUT = 15
    Public Const SPI_GETSCREENSAVEACTIVE = 16
    Public Const SPI_SETSCREENSAVEACTIVE = 17
    Public Const SPI_SETDESKWALLPAPER = 20
    ''' <summary>
    ''' The ANSI alias means lpvParam is passed to Windows as an ANSI string.
    ''' </summary>
    Public Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer

    Public Structure MameGameList
        Dim RomName As String
        Dim GameName As String
        Dim Year As String
        Dim Manufacturer As String
        Dim Category As String
        Dim Working As Boolean
        Dim FullyWorking As Boolean
        Dim Orientation As String
        Dim XRes As Integer
        Dim Yres As Integer
        Dim CloneOf As String
        Dim GameInfo As String
        Dim Recommended As String
        Dim NPlayers As String
        Dim Zinc As Integer
        Dim Favorite As Boolean
        Dim MemoryNumber As Integer ' used internally to record the gamelist memory
        Dim TimesPlayed As Integer
    End Structure
    ''' <summary>
    ''' Main list of games as they appear in the Listview
    ''' </summary>
    Public gamelistmemory(8000) As MameGameList
    ''' <summary>
    ''' used to read the number of games in the gamelist.txt file
    ''' </summary>
    Public gcount As Integer = 1

    ''' <summary>
    ''' Blocks the calling thread for slp milliseconds.
    ''' </summary>
    Sub Sleep(ByVal slp As Integer)
        System.Threading.Thread.CurrentThread.Sleep(slp)
    End Sub

End Module
