' Stand-in for the Windows Script Host's WScript.Shell, which formLD makes with CreateObject.
' There is no COM here, so CreateObject finds this class by its ProgId.
Namespace Stubs

    <System.Runtime.InteropServices.ProgId("WScript.Shell")> _
    Public Class WshShell

        ''' <summary>
        ''' The folder for a special-folder number; Environment.SpecialFolder uses the same numbers.
        ''' </summary>
        Public Function SpecialFolders(ByVal index As Integer) As String
            Return Environment.GetFolderPath(index)
        End Function
    End Class
End Namespace
