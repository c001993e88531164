' Supplies the Telerik color dialog's text by returning a fixed caption for the
' "ColorDialogCaption" ID and passing every other ID to the base provider's string.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

''' <summary>
''' Represents a custom <see cref="ColorDialogLocalizationProvider"/> implementation.
''' </summary>
Public Class CustomColorDialogLocalizationProvider
    Inherits ColorDialogLocalizationProvider

    Public Overrides Function GetLocalizedString(id As String) As String
        Select Case id
            Case "ColorDialogCaption" : Return "Select Color"

            Case Else : Return MyBase.GetLocalizedString(id)
        End Select
    End Function
End Class
