''' <summary>
''' Tests the library's CAPE-OPEN helpers, one function group per test: case-insensitive identifier
''' comparison and qualifier checks, mass or mole dependence of property names, derivative property
''' names, building a PropQualif and writing it as text, and naming a component. The passing cases
''' come first, as numbered jobs, and the edge cases follow them. Each Fact builds its own values,
''' so the tests share no state. The one outside value they read is GlobalModule.LOGGING.
''' </summary>
Public Class COIdentifiersTests

    ''' <summary>
    ''' Gives getCOIdName an ICapeIdentification whose ComponentName each test sets.
    ''' </summary>
    Private Class NamedComponent
        Implements CAPEOPEN.ICapeIdentification
        Public Property ComponentName As String Implements CAPEOPEN.ICapeIdentification.ComponentName
    End Class

    <Fact>
    Public Sub Job2_ComparesIdentifiersAndChecksQualifiers()
        Assert.Equal("ENTHALPY", CapeId("enthalpy"))
        Assert.True(sameId("VAPOR", "vapor"))
        Assert.True(isCapePhase("liquidLiquid"))
        Assert.True(isCapeCalcType("pure"))
        Assert.True(isCapeBasis("MASS"))
    End Sub

    <Fact>
    Public Sub Job3_TellsHowAPropertyDependsOnTheBasis()
        Assert.True(isMassMoleProp("totalFlow"))
        Assert.True(hasMassInNumerator("flow"))
        Assert.True(hasMassInDenominator("heatCapacityCp"))
    End Sub

    <Fact>
    Public Sub Job4_ReadsDerivativePropertyNames()
        Assert.True(isTderivative("volume.Dtemperature"))
        Assert.True(isPderivative("entropy.Dpressure"))
        Assert.Equal("enthalpy", basisPropName("enthalpy.Dtemperature"))
        Assert.True(isTderivative(PnSPECIFICGIBBSFREEENERGYDTEMPERATURE))
        Assert.Equal(PnSPECIFICGIBBSFREEENERGY, basisPropName(PnSPECIFICGIBBSFREEENERGYDTEMPERATURE))
        Assert.True(hasAsBasis("density.Dpressure", "DENSITY"))
    End Sub

    <Fact>
    Public Sub Job5_BuildsAPropertyQualifierAndWritesItAsText()
        Dim q As PropQualif = Nothing
        createPropQualif(q)
        Assert.NotNull(q)
        loadPropQualif(q, "enthalpy", "Vapor", "Mixture", "mole", New String() {"methane", "ethane"})
        ' The expected text lists property, phase, compounds joined by ";", basis, then calcType.
        ' That is not the order loadPropQualif takes them in.
        Assert.Equal("{enthalpy,Vapor,methane;ethane,mole,Mixture}", propQualifToStrAlways(q))
        ' propQualifToStr is expected to give the full text only when LOGGING is on, and empty
        ' text otherwise. Reading the flag lets this pass under either setting.
        Assert.Equal(If(GlobalModule.LOGGING, propQualifToStrAlways(q), ""), propQualifToStr(q))
    End Sub

    <Fact>
    Public Sub Job6_NamesACapeOpenComponent()
        Assert.Equal("Mixer", getCOIdName(New NamedComponent With {.ComponentName = "Mixer"}))
    End Sub

    <Fact>
    Public Sub QualifierChecksRejectUnlistedNames()
        Assert.False(isCapePhase("Liquid1"))
        Assert.False(isCapeCalcType("Vapor"))
        Assert.False(isCapeBasis("volume"))
        Assert.Null(CapeId(Nothing))
        ' Nothing and empty text count as the same identifier.
        Assert.True(sameId(Nothing, ""))
        Assert.False(sameId("Liquid", "Liquid1"))
    End Sub

    <Fact>
    Public Sub MassDependenceFallsBackToTheSharedLists()
        Assert.False(isMassMoleProp("molFlow"))
        Assert.True(hasMassInNumerator("density"))
        Assert.False(hasMassInNumerator("enthalpy"))
        ' Enthalpy itself has no mass in its numerator, yet its pressure derivative is expected to
        ' have mass in its denominator. Entropy's pressure derivative is not.
        Assert.True(hasMassInDenominator("enthalpy.Dpressure"))
        Assert.False(hasMassInDenominator("entropy.Dpressure"))
    End Sub

    <Fact>
    Public Sub DerivativeNamesNeedTheDotAndKeepTheCallersCasing()
        ' The same letters without the dot are not read as a derivative, unlike the constant
        ' checked in Job4.
        Assert.False(isTderivative("specificGibbsFreeEnergyDtemperature"))
        Assert.False(isPderivative("enthalpy.Dtemperature"))
        ' The suffix is matched regardless of case, while the returned basis name keeps the
        ' caller's casing.
        Assert.Equal("Enthalpy", basisPropName("Enthalpy.DTEMPERATURE"))
        Assert.Equal("specificGibbsFreeEnergyDtemperature", basisPropName("specificGibbsFreeEnergyDtemperature"))
        Assert.False(hasAsBasis("enthalpy", "entropy"))
    End Sub

    <Fact>
    Public Sub LoadingAQualifierReplacesTheOldOneAndLeavesEmptyFieldsBlank()
        Dim q As New PropQualif With {.COproperty = "old", .compids = New String() {"water"}}
        Dim old As PropQualif = q
        ' loadPropQualif puts a new object in q. Fields it is not given, such as COproperty and
        ' compids, are Nothing, and compids then writes as an empty field between commas.
        loadPropQualif(q, "enthalpy", "Vapor", "Mixture", "mole")
        Assert.NotSame(old, q)
        Assert.Null(q.COproperty)
        Assert.Equal("{enthalpy,Vapor,,mole,Mixture}", propQualifToStrAlways(q))
    End Sub

    <Fact>
    Public Sub ComponentNameFallsBackWhenNotAvailable()
        Assert.Equal("<Identif. not available>", getCOIdName(Nothing))
        ' A plain string, which does not implement ICapeIdentification, gets the same fallback
        ' text as Nothing.
        Assert.Equal("<Identif. not available>", getCOIdName("not a component"))
    End Sub

End Class
