Imports System.Security.Cryptography
Imports System.IO
'''
''' Merge external DLLs into the resulting .exe file to avoid dependencies
''' When you do this, you must not deploy the merged dlls any more, removing one major
''' requirement for deployment
Public Class EmbeddedAssemblyLoader
    Shared _assemblies As Dictionary(Of String, Reflection.Assembly) = Nothing

    ''' <summary>
    ''' Loads a dll from the embedded resources.
    ''' If it cannot be loaded from memory, it is written to the temp directory
    ''' under tempFilename and loaded from there.
    ''' </summary>
    ''' <param name="resourceName">Name of the embedded resource holding the dll.</param>
    ''' <param name="tempFilename">File name used in the temp directory.</param>
    Public Shared Sub LoadEmbeddedAssembly(ByVal resourceName As String, ByVal tempFilename As String)
        If _assemblies Is Nothing Then _assemblies = New Dictionary(Of String, Reflection.Assembly)()

        Dim bytes As Byte() = Nothing

        Dim dll As Reflection.Assembly = Nothing
        Using stm As System.IO.Stream = System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream(resourceName)

            If stm Is Nothing Then Throw New Exception(resourceName & " is not found in Embedded Resources.")

            bytes = New Byte(CInt(stm.Length)) {}
            stm.Read(bytes, 0, CInt(stm.Length))

            ' Any failure in Load or Add is swallowed so execution falls through to the temp-file
            ' route below.
            Try
                dll = System.Reflection.Assembly.Load(bytes)

                _assemblies.Add(dll.FullName, dll)
                Return
            Catch ex As Exception
            End Try

        End Using

        ' This code only runs if we were unable to load the embedded resource DLL file
        ' directly from memory above.
        Dim tempFileIsCurrent As Boolean = False
        Dim path As String = ""
        ' create SHA1 for checksums
        Using sha1 As SHA1CryptoServiceProvider = New SHA1CryptoServiceProvider()
            ' A 20-byte SHA1 hash becomes 40 hex characters once BitConverter's dashes are
            ' removed.
            Dim embeddedHash = BitConverter.ToString(sha1.ComputeHash(bytes)).Replace("-", String.Empty)

            ' GetTempPath ends with a directory separator, so plain concatenation builds a valid
            ' path.
            path = System.IO.Path.GetTempPath & tempFilename
            ' Write the assembly to the temp directory if there is no existing file with the same checksum
            If IO.File.Exists(path) Then
                Dim tempFileBytes As Byte() = System.IO.File.ReadAllBytes(path)
                Dim tempFileHash = BitConverter.ToString(sha1.ComputeHash(tempFileBytes)).Replace("-", String.Empty)
                ' A matching checksum means the existing temp file is reused and not rewritten.
                If embeddedHash = tempFileHash Then
                    tempFileIsCurrent = True
                Else
                    tempFileIsCurrent = False
                End If
            Else
                tempFileIsCurrent = False
            End If
        End Using
        If (tempFileIsCurrent = False) Then
            System.IO.File.WriteAllBytes(path, bytes)
        End If
        dll = System.Reflection.Assembly.LoadFile(path)

        ' Add throws ArgumentException if an assembly with the same full name is already stored.
        _assemblies.Add(dll.FullName, dll)
        Return
    End Sub

    ' This code examines the dictionary for an entry that matches the
    ' requested assembly name.  If found, it returns a reference to the relevant assembly.
    Public Shared Function GetLoadedAssembly(ByVal assemblyFullName As String) As System.Reflection.Assembly
        ' Keys are Assembly.FullName values, so lookups need the exact full name, not the simple
        ' name.
        If _assemblies Is Nothing OrElse _assemblies.Count = 0 Then Return Nothing

        If _assemblies.ContainsKey(assemblyFullName) Then
            Return _assemblies(assemblyFullName)

        End If
        Return Nothing
    End Function
End Class
