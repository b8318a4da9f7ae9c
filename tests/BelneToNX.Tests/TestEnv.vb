Imports System.Reflection
Imports BelneTo.NX

''' <summary>
''' Shared set-up of the tests: a new, empty data folder, then the start-up's own steps
''' (My.MyApplication) that make the paths, the settings and the XML files, as a first start does.
''' The licence, login and splash dialogs of the start-up are not shown.
''' </summary>
Friend Module TestEnv
    Private ready As Boolean

    Friend Sub Init()
        If ready Then Return
        ready = True
        MyGardenPath = IO.Path.Combine(IO.Path.GetTempPath(), "MyGardenTest_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(MyGardenPath)
        RegInfoXmlFile = MyGardenPath & "\MyGardenRegInfoXmlFile.xml"
        RegInfoInitializeSub()
        RegInfoGetSub()
        Dim app As New BelneTo.NX.My.MyApplication()
        For Each name As String In {"FilePathSetSub1", "FilePathSetSub2", "MyGardenCatXmlInitializeSub",
                                    "LayoutDateXmlInitializeSub", "LayoutSakuXmlInitializeSub", "LayoutBodyXmlInitializeSub",
                                    "KinenbiFileInitializeSub", "holidayFileInitializeSub", "SekkiInfoInitializeSub", "splWeatherTextGetSub"}
            GetType(BelneTo.NX.My.MyApplication).GetMethod(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).Invoke(app, Nothing)
        Next
        SekkiZasetuInitSub()
    End Sub
End Module
