Namespace CapeError
''' <summary>
''' Property, phase, basis and calculation-type names are compared through CapeId, which upper-cases
''' them. A new name must therefore differ from every existing one by more than letter case, or
''' sameId will treat the two as the same.
''' </summary>
Module COIdentifiers

    ' Technical constants for properties
    ' This is created following a major rework in the forthcoming CO standard (1.2)
    ' Quoting values (in lowercases) are used for consistency with other identifiers
    ' (concerning specially components).
    ' The "IUPAC" name is used, in ISO style standardization (lowercase acronyms become Title in multiword "words").

    ' Property names
    ' ****************
    ' Constants here may be adjusted with custom applications. Use a unique way
    '  of identifier property names in a project or application (no attempt is
    '  being made to restructure ISO property names standard).

    ' Pure components cdata are defined out of scope of compounds and mixtures, independently
    Public Const CpMOLECULARWEIGHT = "molecularWeight"
    Public Const CpCASNO = "CASNO"
    Public Const CpCASREGISTRYNUMBER = "casRegistryNumber"
    Public Const CpIUPACNAME = "iupacName"
    Public Const CpSTRUCTUREFORMULA = "SMILESformula"
    Public Const CpCHEMICALFORMULA = "chemicalFormula"
    Public Const CpNORMALBOILINGPOINT = "normalBoilingPoint"
    Public Const CpNORMALFREEZINGPOINT = "normalFreezingPoint"
    Public Const CpSTANDARDFORMATIONENTHALPYGAS = "standardFormationEnthalpyGas"
    Public Const CpSTANDARDENTROPYGAS = "standardEntropyGas"
    Public Const CpCRITICALTEMPERATURE = "criticalTemperature"
    Public Const CpCRITICALPRESSURE = "criticalPressure"
    Public Const CpCRITICALVOLUME = "criticalVolume"
    Public Const CpCRITICALDENSITY = "criticalDensity"
    Public Const CpACENTRICFACTOR = "acentricFactor"
    Public Const CpLIQUIDDENSITYAT25C = "liquidDensityAt25C"


    ' T: Temperature standard unit (K)
    Public Const COuTEMPERATURE = "K"
    ' T quantified variables
    Public Const PnTEMPERATURE = "temperature"

    ' P quantified variables
    Public Const COuPRESSURE = "Pa"
    Public Const HYuPRESSURE = "kPa"
    Public Const PnPRESSURE = "pressure"

    ' H quantified variables
    Public Const PnSPECIFICENTHALPY = "enthalpy"

    ' S: Entropy
    ' S quantified variables
    Public Const PnSPECIFICENTROPY = "entropy"

    ' V quantified variables
    Public Const PnSPECIFICVOLUME = "volume"
    Public Const COuSPECIFICVOLUME_ML = "m3/gmole"
    Public Const COuSPECIFICVOLUME_MS = "m3/kg"


    ' Density quantified variables
    Public Const PnDENSITY = "density"
    Public Const COuDENSITY_ML = "gmole/m3"
    Public Const HYuDENSITY_ML = "kgmole/m3"
    Public Const COuDENSITY_MS = "kg/m3"

    ' Molar H: J/mole
    Public Const COuSPECIFICENTHALPY_ML = "J/gmole"

    ' Mass H: J/kg
    Public Const COuSPECIFICENTHALPY_MS = "J/kg"

    ' Molar S: J/mole/K
    Public Const COuSPECIFICENTROPY_ML = "J/gmole-K"

    ' Mass S: J/kg/K
    Public Const COuSPECIFICENTROPY_MS = "J/kg-K"

    ' Cp: J/mole/K
    Public Const COuHEATCAPACITY_ML = "J/gmole-K"



    ' Cp: J/kg/K
    Public Const COuHEATCAPACITY_MS = "J/kg-K"
    Public Const PnHEATCAPACITY = "heatCapacityCp"


    ' H - T*S  J/mole
    Public Const COuSPECIFICENERGY_ML = "J/gmole"

    ' H - T*S  J/kg
    Public Const COuSPECIFICENERGY_MS = "J/kg"
    Public Const PnSPECIFICENERGY = "specificEnergy"

    ' G or A
    Public Const PnSPECIFICFREEENERGY = "specificFreeEnergy"
    Public Const PnSPECIFICGIBBSFREEENERGY = "specificGibbsFreeEnergy"
    Public Const PnSPECIFICHELMHOLTZFREEENERGY = "specificHelmholtzfreeEnergy"

    ' Flows quantified variables
    Public Const PnMOLES = "moles"
    Public Const PnMASS = "mass"
    Public Const PnFLOW = "flow"
    Public Const PnFRACTION = "fraction"
    Public Const PnLegacyMOLFRACTION = "molFraction"
    Public Const PnLegacyMOLFLOW = "molFlow"
    Public Const PnLegacyMASSFLOW = "massFlow"
    Public Const PnTOTALFLOW = "totalFlow"
    Public Const PnPHASEFRACTION = "phaseFraction"
    Public Const COuFLOW_ML = "gmole/s"
    Public Const COuPATCHFLOW_ML = "kgmole/s"
    Public Const COuFLOW_MS = "kg/s"

    ' Surface tension
    Public Const COuSURFACETENSION = "N/m"
    Public Const HYuSURFACETENSION = "dyne/cm"
    Public Const PnSURFACETENSION = "surfaceTension"

    ' Compressibility
    Public Const PnCOMPRESSIBILITYCOEFFICIENT = "compressibilityCoefficient"
    Public Const PnCOMPRESSIBILITYFACTOR = "compressibilityFactor"


    ' Viscosity
    Public Const COuVISCOSITY = "Pa-s"
    Public Const PnVISCOSITY = "viscosity"

    ' Thermal Conductivity
    Public Const COuTHERMALCONDUCTIVITY = "W/m-K"
    Public Const PnTHERMALCONDUCTIVITY = "thermalConductivity"

    ' Saturated vapor pressure
    Public Const COuSPECIFICVAPORPRESSURE = "Pa"
    Public Const PnVAPORPRESSURE = "vaporPressure"

    ' Fugacity coefficient
    Public Const COuFUGACITYCOEFFICIENT As String = vbNullString
    Public Const PnFUGACITYCOEFFICIENT = "fugacityCoefficient"

    ' Derivatives (wrt Temperature)
    Public Const COuSPECIFICENTHALPYDTEMPERATURE_ML = "J/gmole-K"
    Public Const COuSPECIFICENTHALPYDTEMPERATURE_MS = "J/kg-K"
    Public Const PnSPECIFICENTHALPYDTEMPERATURE = "enthalpy.Dtemperature"
    Public Const PnHEATCAPACITYDTEMPERATURE = "heatCapacityCp.Dtemperature"
    Public Const PnFUGACITYCOEFFICIENTDTEMPERATURE = "fugacityCoefficient.Dtemperature"
    Public Const PnSPECIFICVOLUMEDTEMPERATURE = "volume.Dtemperature"
    Public Const PnSPECIFICENTROPYDTEMPERATURE = "entropy.Dtemperature"
    Public Const PnDENSITYDTEMPERATURE = "density.Dtemperature"
    Public Const PnSPECIFICGIBBSFREEENERGYDTEMPERATURE = "specificGibbsFreeEnergy.Dtemperature"

    ' Derivatives (wrt Pressure)
    Public Const PnSPECIFICENTHALPYDPRESSURE = "enthalpy.Dpressure"
    Public Const PnFUGACITYCOEFFICIENTDPRESSURE = "fugacityCoefficient.Dpressure"
    Public Const PnSPECIFICVOLUMEDPRESSURE = "volume.Dpressure"
    Public Const PnSPECIFICENTROPYDPRESSURE = "entropy.Dpressure"
    Public Const PnDENSITYDPRESSURE = "density.Dpressure"
    Public Const PnHEATCAPACITYDPRESSURE = "heatCapacityCp.Dpressure"

    ' K-value
    Public Const COuKVALUES As String = vbNullString
    Public Const PnKVALUES = "kvalue"

    ' Calculation types
    ' *****************
    Public Const ctPURE = "Pure"
    Public Const ctMIXTURE = "Mixture"

    ' Basis
    ' *****
    Public Const bsMOLE = "mole"
    Public Const bsMASS = "mass"

    ' Phases
    ' ******
    Public Const phVAPOR = "Vapor"
    Public Const phLIQUID = "Liquid"
    Public Const phSOLID = "Solid"
    Public Const phVAPORLIQUID = "VaporLiquid"
    Public Const phLIQUIDLIQUID = "LiquidLiquid"
    Public Const phOVERALL = "Overall"

    ' Recently added
    Public Const phLIQUID1 = "Liquid1"
    Public Const phLIQUID2 = "Liquid2"

    ' Function to normalize a capeID (property identifier) assigned as input
    '    If in "id" the input is put the same is returned as output
    Public Function CapeId(ByRef id As Object) As String
        ' Nothing passes through unchanged. Because VB string comparison treats Nothing as an
        ' empty string, sameId(Nothing, "") is True.
        If id Is Nothing Then Return Nothing
        Return UCase(id)
    End Function


    ' Function that returns true if two capiID (property identifier strings) are equal.
    '
    Public Function sameId(ByRef str1 As Object, ByRef str2 As Object) As Boolean
        sameId = (CapeId(str1) = CapeId(str2))
    End Function

    Public Function isCapePhase(ByRef phase As String) As Boolean
        isCapePhase = True
        ' Empty Case bodies keep the initial True. phLIQUID1 and phLIQUID2 are not listed, so
        ' "Liquid1" and "Liquid2" return False.
        Select Case CapeId(phase)
            Case CapeId(phVAPOR)
            Case CapeId(phLIQUID)
            Case CapeId(phSOLID)
            Case CapeId(phVAPORLIQUID)
            Case CapeId(phLIQUIDLIQUID)
            Case CapeId(phOVERALL)
            Case Else
                isCapePhase = False
        End Select
    End Function

    Public Function isCapeCalcType(ByRef calcType As String) As Boolean
        isCapeCalcType = True
        ' Only "Pure" and "Mixture" are accepted, in any letter case.
        Select Case CapeId(calcType)
            Case CapeId(ctPURE)
            Case CapeId(ctMIXTURE)
            Case Else
                isCapeCalcType = False
        End Select
    End Function

    Public Function isCapeBasis(ByRef basis As String) As Boolean
        isCapeBasis = True
        ' Only "mole" and "mass" are accepted, in any letter case.
        Select Case CapeId(basis)
            Case CapeId(bsMOLE)
            Case CapeId(bsMASS)
            Case Else
                isCapeBasis = False
        End Select
    End Function

    Public Function isMassMoleProp(ByRef propName As String) As Boolean
        isMassMoleProp = True
        ' Each empty Case body leaves the result True, so listing a name is enough to accept it.
        ' Only flow, totalFlow, phaseFraction and fraction are accepted.
        Select Case CapeId(propName)
            Case CapeId(PnFLOW)           ' Alternative between molFlow and massFlow, density, Investigate
            Case CapeId(PnTOTALFLOW)
            Case CapeId(PnPHASEFRACTION)  ' 'Alternative between two basis
            Case CapeId(PnFRACTION)    ' Alternative between molFraction and massFraction, investigate
            Case Else
                isMassMoleProp = False
        End Select
    End Function

    ' Note: is more suggestive to use as tha arguement an extensive property.
    Public Function hasMassInNumerator(ByRef propName As String) As Boolean
        hasMassInNumerator = True
        Select Case CapeId(propName)
            Case CapeId(PnDENSITY)
            Case Else
                ' Density is the only addition here; every other name falls back to the flow and
                ' fraction list in isMassMoleProp.
                hasMassInNumerator = isMassMoleProp(propName)
        End Select
    End Function

    Public Function hasMassInDenominator(ByRef propName As String) As Boolean
        hasMassInDenominator = True
        Select Case CapeId(propName)
            Case CapeId(PnSPECIFICVOLUME)
            Case CapeId(PnSPECIFICENTHALPY)
            Case CapeId(PnSPECIFICENTROPY)
            Case CapeId(PnHEATCAPACITY)
            Case Else
                ' Besides the four plain names, any derivative whose base is enthalpy counts, for
                ' example "enthalpy.Dpressure".
                hasMassInDenominator = hasAsBasis(propName, PnSPECIFICENTHALPY)
        End Select
    End Function

    ' This function is made specially for testing of the phase property identifiers
    '    that contains ".Dtemperature"
    Public Function isTderivative(ByRef prop As String) As Boolean
        ' The match is case-insensitive and can occur anywhere in the name. It needs the dot, so
        ' "enthalpyDtemperature" gives False.
        isTderivative = (InStr(1, CapeId(prop), ".DTEMPERATURE") >= 1)
    End Function

    ' This function is made specially for testing of the phase property identifiers
    '    that contains ".Dpressure"
    Public Function isPderivative(ByRef prop As String) As Boolean
        ' The match is case-insensitive and can occur anywhere in the name; the dot in
        ' ".DPRESSURE" is required.
        isPderivative = (InStr(1, CapeId(prop), ".DPRESSURE") >= 1)
    End Function

    Public Function basisPropName(ByRef prop As Object) As String
        Dim position As Integer
        position = InStr(1, CapeId(prop), ".D")
        If position = 0 Then
            basisPropName = prop
        Else
            ' The position is found in the upper-cased copy but cut from the original, so the
            ' result keeps the caller's casing. For example, "enthalpy.Dtemperature" finds ".D" at
            ' 9 and returns "enthalpy". Only the first ".D" counts, and a name without ".D" comes
            ' back whole.
            basisPropName = Left(prop, position - 1)
        End If
    End Function

    Public Function hasAsBasis(ByRef propToTest As Object, ByRef basicProp As String) As Boolean
        hasAsBasis = sameId(basisPropName(propToTest), basicProp)
    End Function

    Public Sub createPropQualif(ByRef q As PropQualif)
        ' ByRef is needed so that the new object reaches the caller's variable.
        q = New PropQualif()
    End Sub


    Public Sub loadPropQualif(ByRef q As PropQualif,
                                    ByVal propName As Object,
                                    ByVal phase As Object,
                                    ByVal calcType As Object,
                                    ByVal basis As Object,
                                    Optional ByVal compids As Object = Nothing)
        ' This always builds a fresh instance and replaces the caller's reference, so COproperty
        ' ends up Nothing and earlier contents are lost.
        createPropQualif(q)
        q.propName = propName
        q.phase = phase
        q.calcType = calcType
        q.basis = basis
        If IsNothing(compids) Then
            q.compids = Nothing
        Else : q.compids = compids
        End If
    End Sub

    Public Function propQualifToStr(ByRef pq As PropQualif) As String
        propQualifToStr = If(LOGGING, propQualifToStrAlways(pq), "")
    End Function

    Public Function propQualifToStrAlways(ByRef pq As PropQualif) As String
        On Error GoTo LocalErrorTrap
        ' The output order is propName, phase, compids, basis, calcType, which differs from the
        ' field order in PropQualif. For example: {enthalpy,Vapor,...,mole,Mixture}.
        propQualifToStrAlways = "{" + variantToStrAlways(pq.propName, Nothing, False) + "," +
                variantToStrAlways(pq.phase, Nothing, False) + "," + variantToStrAlways(pq.compids, Nothing, False) + "," + variantToStrAlways(pq.basis, Nothing, False) + "," +
                variantToStrAlways(pq.calcType, Nothing, False) + "}"
        Exit Function
LocalErrorTrap:
        ' On any error the user sees a message box, and the function returns Nothing instead of a
        ' string.
        MsgBox("crash in propQualifToStr")
    End Function

    Public Function getCOIdName(ByRef par As Object) As String
        On Error GoTo LocalErrorTrap
        ' Any failure, such as Nothing or an object without ICapeIdentification, yields the
        ' fallback text instead of an exception.
        getCOIdName = CType(par, CAPEOPEN.ICapeIdentification).ComponentName
        Exit Function
LocalErrorTrap:
        getCOIdName = "<Identif. not available>"
    End Function


End Module

''' <summary>
''' Holds a property request with its qualifiers. Fields are untyped Objects, so no type check
''' happens on assignment.
''' </summary>
Class PropQualif
    'property, phase, compIds, basis, calcType, CAPEOpen property
    Public propName As Object
    Public phase As Object
    Public calcType As Object
    Public basis As Object
    Public COproperty As Object  'Capeopen.property
    Public compids As Object
End Class
End Namespace
