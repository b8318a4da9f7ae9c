Imports System.Reflection
Imports BelneTo.NX

' The program keeps its state in module globals, so the tests run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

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
        perDPIX = 1 : perDPIY = 1
        With New TALNOREL_ClassLibrary.BaseColorComp(BaseColor, "render")
            BaseColor = .BaseColorPro
            BaseMiddleColor = .BaseMiddleColorPro
            BaseMiddleColor2 = .BaseMiddleColor2Pro
            BaseLightColor = .BaseLightColorPro
        End With
        ' A day off of this year, so the main window's start-up reminder does not stop a test.
        Dim day As Xml.XmlElement = xmlHoDoc.CreateElement("休日")
        day.SetAttribute("date", Today.ToString("yyyy") & "/1/1")
        xmlHoDoc.DocumentElement.AppendChild(day)
    End Sub

    ' The program's main window, its default instance as the program uses it.
    Friend ReadOnly Property Mdi As frmMDIForm
        Get
            Return BelneTo.NX.My.MyProject.Forms.frmMDIForm
        End Get
    End Property

    ' A control's protected On… method, which raises the event as the user's action does.
    Friend Sub Raise(target As Object, name As String, e As EventArgs)
        target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {e})
    End Sub
End Module
