' Stand-in for gr2.exe, the outside .gr2 to .obj converter built on the closed granny2.dll, which
' can't be had here. It reads no geometry: the OBJ it writes names the model and its size in bytes.
' Usage: gr2.exe <model.gr2> <output.obj>, both relative to the working folder.
Module Program

    Function Main(ByVal args As String()) As Integer
        If Not IO.File.Exists(args(0)) Then
            Console.Error.WriteLine("gr2: model not found: " & args(0))
            Return 1
        End If
        Dim size As Integer = IO.File.ReadAllBytes(args(0)).Length
        IO.File.WriteAllLines(args(1), {"# " & args(0) & ", " & size & " bytes", "o " & IO.Path.GetFileNameWithoutExtension(args(0))})
        Return 0
    End Function
End Module
