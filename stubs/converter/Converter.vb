' Stand-in for the engine's model converter (converter.exe): no served package writes the
' engine's TVM and TVA formats. It takes what the front end passes (the source, the destination,
' then the options: for 3DS the export mode then the orientation, for MDL the orientation, for
' OBJ none), prints what it took, and writes the destination from the source's bytes.
Imports System.IO

Module Converter

    Function Main(ByVal args As String()) As Integer
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: converter ""source"" ""destination"" [options]")
            Return 1
        End If

        Dim sSource As String = args(0)
        Dim sDest As String = args(1)
        Dim sOptions As String() = args.Skip(2).ToArray()
        Dim sNames As String()

        Select Case Path.GetExtension(sSource).ToLower()
            Case ".3ds"
                sNames = {"export mode", "orientation"}
            Case ".mdl"
                sNames = {"orientation"}
            Case ".obj"
                sNames = {}
            Case Else
                Console.Error.WriteLine("Unknown source type: " & sSource)
                Return 1
        End Select

        Console.WriteLine("Source: " & sSource)
        Console.WriteLine("Destination: " & sDest)
        If sOptions.Length <> sNames.Length Then
            Console.Error.WriteLine("Expected " & sNames.Length & " option(s) for this source, got " & sOptions.Length)
            Return 1
        End If
        For i As Integer = 0 To sNames.Length - 1
            If sOptions(i) <> "0" And sOptions(i) <> "1" Then
                Console.Error.WriteLine("The " & sNames(i) & " must be 0 or 1, got " & sOptions(i))
                Return 1
            End If
            Console.WriteLine(sNames(i) & ": " & sOptions(i))
        Next

        If Not File.Exists(sSource) Then
            Console.Error.WriteLine("Source not found: " & sSource)
            Return 1
        End If

        File.WriteAllBytes(sDest, File.ReadAllBytes(sSource))
        Console.WriteLine("Written: " & sDest)
        Return 0
    End Function

End Module
