Imports BelneTo.NX

''' <summary>
''' Temperature unit and limits (frmKionToroku): set through the dialog's own code, saved to RegInfo
''' and read back into the globals frmWeather builds its ranges from, also after a restart.
''' </summary>
Public Class KionTorokuTests
    Public Sub New()
        TestEnv.Init()
    End Sub

    <Fact>
    Public Sub LimitsAreSavedAndReadBack()
        Using f As New frmKionToroku
            f.Show()
            Assert.Equal(CDec(KionLLimit1), f.NumL_0.Value)
            f.RadioButton2.Checked = True
            f.NumL_0.Value = -5 : f.NumH_0.Value = 25
            f.NumL_1.Value = 10 : f.NumH_1.Value = 40
            f.NumL_2.Value = 0 : f.NumH_2.Value = 30
            f.NumL_3.Value = -15 : f.NumH_3.Value = 15
            f.SaveBtn.PerformClick()
        End Using
        Assert.Equal("1", GetRegInfo("Weather", "KionTani", ""))
        Assert.Equal("-5/25/10/40/0/30/-15/15", GetRegInfo("Weather", "KionLHLimit", ""))

        ' A restart reads the RegInfo file written at exit.
        RegInfoXmlSaveSub()
        KionTani = 0 : KionLLimit2 = 0 : KionHLimit4 = 0
        RegInfoInitializeSub()
        RegInfoGetSub()
        Assert.Equal(1, KionTani)
        Assert.Equal({-5, 25, 10, 40, 0, 30, -15, 15},
                     {KionLLimit1, KionHLimit1, KionLLimit2, KionHLimit2, KionLLimit3, KionHLimit3, KionLLimit4, KionHLimit4})
    End Sub
End Class
