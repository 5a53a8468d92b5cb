' Stand-in of COM's reference release, built into DatumTarget where the OS is not Windows. There
' is no COM here, and Mono refuses Marshal.ReleaseComObject for an object that is not a COM
' object; CsMdraf's unqualified Runtime.InteropServices.Marshal.ReleaseComObject binds to this
' class in the DatumTarget namespace instead, so its lines stay as they are.
Namespace Runtime.InteropServices
    Friend NotInheritable Class Marshal
        ''' <summary>
        ''' Releases nothing, and returns the count of references left, which is none.
        ''' </summary>
        Public Shared Function ReleaseComObject(ByVal o As Object) As Integer
            Return 0
        End Function
    End Class
End Namespace
