<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class AnalysisRulesTests

    <Fact>
    Public Sub StandardAtmosphereAltitudeIsAboveThePad()
        mDACS.My.Settings.Geopotential = False
        ' eGL is zeroed first so the next call yields the plain altitude of 1000 mbar, which then
        ' becomes the pad.
        mDACS.AnalysisSupport.eGL = 0
        mDACS.AnalysisSupport.eGL = mDACS.AnalysisSupport.CalcAltitudeAGL(1000.0F)
        Assert.Equal(0.0F, mDACS.AnalysisSupport.CalcAltitudeAGL(1000.0F), 2)
        ' 900 mbar is 3241.8 ft of pressure altitude, 1000 mbar is 363.6 ft: 2878.1 ft above the pad.
        Assert.InRange(mDACS.AnalysisSupport.CalcAltitudeAGL(900.0F), 2877.6F, 2878.6F)
    End Sub

    <Fact>
    Public Sub TemperatureItemsDecodeToSignedTenths()
        ' One negative and one positive reading; the third argument compares to three decimals.
        Assert.Equal(-1.5F, mDACS.AnalysisSupport.ProcessTemp(27015), 3)
        Assert.Equal(23.5F, mDACS.AnalysisSupport.ProcessTemp(28235), 3)
    End Sub

End Class
