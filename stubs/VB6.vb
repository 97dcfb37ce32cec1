' Stand-in for the three members of the VB6 compatibility library that frmWanAdmin calls;
' that library can't be had here.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    ' A list row shown by its text that carries its item data.
    Public Class ListBoxItem
        Public ReadOnly ItemString As String
        Public ReadOnly ItemData As Integer

        Public Sub New(ByVal ItemString As String, ByVal ItemData As Integer)
            Me.ItemString = ItemString
            Me.ItemData = ItemData
        End Sub

        Public Overrides Function ToString() As String
            Return ItemString
        End Function
    End Class

    Public Module Support
        ' The item data of the row at index.
        Public Function GetItemData(ByVal list As System.Windows.Forms.ListBox, ByVal index As Integer) As Integer
            Return CType(list.Items(index), ListBoxItem).ItemData
        End Function

        ' Shows form modal when modal is 1, else modeless.
        Public Sub ShowForm(ByVal form As System.Windows.Forms.Form, ByVal modal As Integer, ByVal owner As System.Windows.Forms.IWin32Window)
            If modal = 1 Then
                form.ShowDialog(owner)
            Else
                form.Show(owner)
            End If
        End Sub
    End Module
End Namespace
