' Stand-in for Microsoft.WindowsAPICodePack.Shell (ShellObjectCollection.FromDataObject): the dropped files and folders of a drag-and-drop.
Imports System.IO

Namespace Microsoft.WindowsAPICodePack.Shell
    Public Class ShellObject
        Public Sub New(parsingName As String)
            Me.ParsingName = parsingName
        End Sub

        ' The full path of the item.
        Public ReadOnly Property ParsingName As String

        ' The display name: a file's name without its extension, a folder's own name, a drive's path.
        Public ReadOnly Property Name As String
            Get
                Dim p = ParsingName.TrimEnd("\"c, "/"c)
                If p = "" OrElse p.EndsWith(":") Then Return ParsingName
                If Directory.Exists(ParsingName) Then Return Path.GetFileName(p)
                Return Path.GetFileNameWithoutExtension(p)
            End Get
        End Property
    End Class

    Public Class ShellObjectCollection
        Inherits System.Collections.ObjectModel.ReadOnlyCollection(Of ShellObject)

        Private Sub New(items As IList(Of ShellObject))
            MyBase.New(items)
        End Sub

        ' Reads the file drop list (DataFormats.FileDrop) that the data object carries; empty if it carries none.
        Public Shared Function FromDataObject(dataObject As System.Runtime.InteropServices.ComTypes.IDataObject) As ShellObjectCollection
            Dim items As New List(Of ShellObject)
            Dim data = TryCast(dataObject, System.Windows.Forms.IDataObject)
            Dim files = If(data Is Nothing, Nothing, TryCast(data.GetData(DataFormats.FileDrop), String()))
            If files IsNot Nothing Then
                For Each f In files
                    If Not String.IsNullOrEmpty(f) Then items.Add(New ShellObject(f))
                Next
            End If
            Return New ShellObjectCollection(items)
        End Function
    End Class
End Namespace
