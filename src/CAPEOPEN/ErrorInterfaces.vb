Option Explicit On

Imports System.Runtime.InteropServices

Namespace CAPEOPEN

#Region "ECapeBadArgument"


''' <summary>
''' ComImport with TypeIdentifier makes this an embedded equivalent type, so the GUID must match the
''' registered interface exactly or casts of error objects fail.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("E29E42B3-E481-45C6-A737-78F4A7FC0391"),
 TypeIdentifier()> _
Public Interface ECapeBadArgument

#Region "ECapeBadArgument Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: position --- 
    <DispIdAttribute(1)>
    ReadOnly Property position As Short
    '--- End of Code for Get Property: position --- 
#End Region

#End Region

End Interface

#End Region

#Region "ECapeBadCOParameter"

''' <summary>
''' Dual interface: reordering members breaks vtable callers, and renumbering DispIds breaks
''' IDispatch callers.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B15-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapeBadCOParameter

#Region "ECapeBadCOParameter Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: parameterName --- 
    <DispIdAttribute(1)>
    ReadOnly Property parameterName As String
    '--- End of Code for Get Property: parameterName --- 
#End Region

#End Region

End Interface

#End Region

#Region "ECapeBadInvOrder"

<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B22-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapeBadInvOrder

#Region "ECapeBadInvOrder Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: requestedOperation --- 
    <DispIdAttribute(1)>
    ReadOnly Property requestedOperation As String
    '--- End of Code for Get Property: requestedOperation --- 
#End Region

#End Region

End Interface

#End Region


#Region "ECapeBoundaries"

''' <summary>
''' Vtable slots follow declaration order LowerBound, UpperBound, value, Type; a new member must go
''' at the end to keep existing slots.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B29-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapeBoundaries

#Region "ECapeBoundaries Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: LowerBound --- 
    <DispIdAttribute(1)>
    ReadOnly Property LowerBound As Double
    '--- End of Code for Get Property: LowerBound --- 
	
	'--- Start of Code for Get Property: UpperBound --- 
    <DispIdAttribute(2)>
    ReadOnly Property UpperBound As Double
    '--- End of Code for Get Property: UpperBound --- 
	
	'--- Start of Code for Get Property: value --- 
    <DispIdAttribute(3)>
    ReadOnly Property value As Double
    '--- End of Code for Get Property: value --- 

	'--- Start of Code for Get Property: Type --- 
    <DispIdAttribute(4)>
    ReadOnly Property Type As String
    '--- End of Code for Get Property: Type --- 

#End Region

#End Region

End Interface

#End Region

#Region "ECapePersistenceNotFound"
''' <summary>
''' TypeIdentifier treats identical declarations in other assemblies as one type, so this copy must
''' keep its name and namespace.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B26-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapePersistenceNotFound

#Region "ECapePersistenceNotFound Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: itemName --- 
    <DispIdAttribute(1)>
    ReadOnly Property itemName As String
    '--- End of Code for Get Property: itemName --- 
#End Region

#End Region

End Interface

#End Region

#Region "ECapeRoot"

''' <summary>
''' The other error interfaces here do not inherit this one, so callers must query for name
''' separately.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B10-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapeRoot

#Region "ECapeRoot Procedures and Functions"

#Region " Get "
    '--- Start of Code for Get Property: name --- 
    <DispIdAttribute(1)>
    ReadOnly Property name As String
    '--- End of Code for Get Property: name --- 
#End Region

#End Region

End Interface

#End Region

#Region "ECapeUser"
''' <summary>
''' code is a signed 32-bit Integer, so any value with the high bit set reads back negative.
''' </summary>
<ComImportAttribute(),
 InterfaceType(ComInterfaceType.InterfaceIsDual),
 GuidAttribute("678C0B11-7D66-11D2-A67D-00105A42887F"),
 TypeIdentifier()> _
Public Interface ECapeUser

#Region "ECapeUser Procedures and Functions"

#Region " Get "

    '--- Start of Code for Get Property: code --- 
    <DispIdAttribute(1)>
    ReadOnly Property code As Integer
    '--- End of Code for Get Property: code --- 

    '--- Start of Code for Get Property: description --- 
    <DispIdAttribute(2)>
    ReadOnly Property description As String
    '--- End of Code for Get Property: description --- 

    '--- Start of Code for Get Property: scope --- 
    <DispIdAttribute(3)>
    ReadOnly Property scope As String
    '--- End of Code for Get Property: scope --- 

    '--- Start of Code for Get Property: interfaceName --- 
    <DispIdAttribute(4)>
    ReadOnly Property interfaceName As String
    '--- End of Code for Get Property: interfaceName --- 

    '--- Start of Code for Get Property: operation --- 
    <DispIdAttribute(5)>
    ReadOnly Property operation As String
    '--- End of Code for Get Property: operation --- 

    '--- Start of Code for Get Property: moreInfo --- 
    <DispIdAttribute(6)>
    ReadOnly Property moreInfo As String
    '--- End of Code for Get Property: moreInfo --- 

#End Region

#End Region

End Interface

#End Region

End Namespace
