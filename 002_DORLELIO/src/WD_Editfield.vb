''' <summary>
''' One field of a tablet work-data XML file (editField, comboField, image or audio file entry):
''' ID is the field's id attribute, Value its text ("" when empty).
''' </summary>
Public Class WD_Editfield
    Public Property ID As String = ""
    Public Property Value As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal pID As String, ByVal pValue As String)
        ID = pID
        Value = pValue
    End Sub
End Class
