' Stand-in for Bestcode bcTrialVersion (BcTrialVersion, REG_KEY_TYPE): only the properties the designer sets; no trial check.
Imports System.ComponentModel

Namespace Bestcode
    Public Enum REG_KEY_TYPE
        HKEY_LOCAL_MACHINE
    End Enum

    Public Class BcTrialVersion
        Inherits Component
        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub
        Public Property AlreadyExpiredFlagKeyName As String
        Public Property ExpirationInfoVarKeyName As String
        Public Property RegSubKey As String
        Public Property ExpiresInDays As Integer
        Public Property NumberOfTries As Integer
        Public Property ExpiresOnDate As String
        Public Property RegRootKey As REG_KEY_TYPE
    End Class
End Namespace
