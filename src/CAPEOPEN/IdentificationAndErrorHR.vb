' Declares the dual COM interface through which a component's name is read and set, and the
' enumeration of HRESULT failure codes named after the error interfaces. ComImport and
' TypeIdentifier make these declarations equivalent to the COM types identified by GUID, so GUIDs,
' dispatch IDs and member signatures must stay unchanged for calls to bind.
Option Explicit On 
Imports System.Runtime.InteropServices

Namespace CAPEOPEN

#Region "ICapeIdentification"

#Region "ICapeIdentification Interface Definition"
    <ComImportAttribute(),
      InterfaceType(ComInterfaceType.InterfaceIsDual),
      GuidAttribute("678C0990-7D66-11D2-A67D-00105A42887F"),
      TypeIdentifier()> _
  Public Interface ICapeIdentification

#Region "ICapeIdentification Procedures and Functions"

#Region " Get, Set "
        '--- Start of Code for GetSet Property: ComponentName --- 
        <DispIdAttribute(1)>
        Property ComponentName As String
        '--- End of Code for GetSet Property: ComponentName --- 

#End Region

#End Region
    End Interface

#End Region

#End Region

End Namespace

Namespace CAPEOPEN
    ''' <summary>
    ''' The scope GUID and type name tie this enum to its type-library definition for type
    ''' equivalence, so renaming it or changing its values breaks the match.
    ''' </summary>
    <System.Runtime.InteropServices.TypeIdentifier("4a5e2e81-c093-11d4-9f1b-0010a4d198c2", "CAPEOPEN.eCapeErrorInterfaceHR_tag")>
    Public Enum eCapeErrorInterfaceHR_tag
        ''' <summary>
        ''' Each value is an 8-digit hex literal with the high bit set, so VB stores it as a
        ''' negative Integer, as COM failure HRESULTs are; values step up by one per member.
        ''' </summary>
        ECapeUnknownHR = &H80040501
        ECapeDataHR = &H80040502
        ECapeLicenceErrorHR = &H80040503
        ECapeBadCOParameterHR = &H80040504
        ECapeBadArgumentHR = &H80040505
        ECapeInvalidArgumentHR = &H80040506
        ECapeOutOfBoundsHR = &H80040507
        ECapeImplementationHR = &H80040508
        ECapeNoImplHR = &H80040509
        ECapeLimitedImplHR = &H8004050A
        ECapeComputationHR = &H8004050B
        ECapeOutOfResourcesHR = &H8004050C
        ECapeNoMemoryHR = &H8004050D
        ECapeTimeOutHR = &H8004050E
        ECapeFailedInitialisationHR = &H8004050F
        ECapeSolvingErrorHR = &H80040510
        ECapeBadInvOrderHR = &H80040511
        ECapeInvalidOperationHR = &H80040512
        ECapePersistenceHR = &H80040513
        ECapeIllegalAccessHR = &H80040514
        ECapePersistenceNotFoundHR = &H80040515
        ECapePersistenceSystemErrorHR = &H80040516
        ECapePersistenceOverflowHR = &H80040517
        ECapeOutsideSolverScopeHR = &H80040518
        ECapeHessianInfoNotAvailableHR = &H80040519
        ECapeThrmPropertyNotAvailableHR = &H8004051A
    End Enum

End Namespace
