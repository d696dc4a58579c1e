''' <summary>
''' Stand-in for the InTheHand.Win32 registry classes of Windows CE. They hand on to the
''' Microsoft.Win32 registry of Mono, so values written are read back.
''' </summary>
Namespace Global.InTheHand.Win32
    Public Class Registry
        Public Shared ReadOnly LocalMachine As New RegistryKey(Global.Microsoft.Win32.Registry.LocalMachine)
    End Class

    Public Enum RegistryValueKind
        DWord = Global.Microsoft.Win32.RegistryValueKind.DWord
    End Enum

    Public Class RegistryKey
        Private ReadOnly schluessel As Global.Microsoft.Win32.RegistryKey

        Friend Sub New(ByVal schluessel As Global.Microsoft.Win32.RegistryKey)
            Me.schluessel = schluessel
        End Sub

        ''' <summary>
        ''' Opened for writing, a key that does not exist yet is created. Opened for reading, a
        ''' missing key gives Nothing.
        ''' </summary>
        Public Function OpenSubKey(ByVal name As String, ByVal writable As Boolean) As RegistryKey
            Dim k As Global.Microsoft.Win32.RegistryKey
            If writable Then
                k = schluessel.CreateSubKey(name)
            Else
                k = schluessel.OpenSubKey(name)
            End If
            If k Is Nothing Then Return Nothing
            Return New RegistryKey(k)
        End Function

        Public Function GetValue(ByVal name As String) As Object
            Return schluessel.GetValue(name)
        End Function

        Public Sub SetValue(ByVal name As String, ByVal value As Object)
            schluessel.SetValue(name, value)
        End Sub

        Public Sub SetValue(ByVal name As String, ByVal value As Object, ByVal kind As RegistryValueKind)
            schluessel.SetValue(name, value, CType(kind, Global.Microsoft.Win32.RegistryValueKind))
        End Sub

        Public Sub Close()
            schluessel.Close()
        End Sub
    End Class
End Namespace
