''' <summary>
''' Does the caller's part: loads a property request from the command line and prints what the
''' library tells of it.
''' </summary>
Module Example

    ' In a simulator the caller hands in its own ICapeIdentification; this one stands for it.
    Private Class Caller
        Implements CAPEOPEN.ICapeIdentification
        Public Property ComponentName As String = "Example" Implements CAPEOPEN.ICapeIdentification.ComponentName
    End Class

    Function Main(args As String()) As Integer
        If args.Length < 4 Then
            Console.WriteLine("usage: Example.exe <property> <phase> <calcType> <basis> [compound ...]")
            Return 1
        End If
        Dim prop As String = args(0)
        Dim q As PropQualif = Nothing
        loadPropQualif(q, prop, args(1), args(2), args(3), If(args.Length > 4, args.Skip(4).ToArray(), Nothing))
        Console.WriteLine("qualifier: " & propQualifToStrAlways(q))
        Console.WriteLine("phase valid: " & isCapePhase(args(1)))
        Console.WriteLine("calcType valid: " & isCapeCalcType(args(2)))
        Console.WriteLine("basis valid: " & isCapeBasis(args(3)))
        Console.WriteLine("mass/mole property: " & isMassMoleProp(prop))
        Console.WriteLine("mass in numerator: " & hasMassInNumerator(prop))
        Console.WriteLine("mass in denominator: " & hasMassInDenominator(prop))
        Console.WriteLine("T derivative: " & isTderivative(prop))
        Console.WriteLine("P derivative: " & isPderivative(prop))
        Console.WriteLine("basis property: " & basisPropName(prop))
        Console.WriteLine("asked by: " & getCOIdName(New Caller()))
        Return 0
    End Function

End Module
