Imports System.Xml

''' <summary>
''' Reads the tablet work-data XML files (run-hour daily reports and work reports).
''' Layout read: the report kind in an &lt;id&gt; element, and fields as
''' &lt;editField id="WORK_DATE"&gt;2024/01/31&lt;/editField&gt;, &lt;comboField id="SHIP_CODE"&gt;..&lt;/comboField&gt;,
''' &lt;cameraImageFile id="1"&gt;img1.jpg&lt;/cameraImageFile&gt;, &lt;audioFile id="1"&gt;rec1.3gpp&lt;/audioFile&gt;.
''' Element names are matched without their namespace. A file that is not readable XML gives "" or an empty list.
''' </summary>
Public Class clsXmlLib

    Private Function getNodes(ByVal p_File As String, ByVal p_Tag As String) As XmlNodeList
        Dim doc As New XmlDocument
        Try
            doc.Load(p_File)
        Catch ex As Exception
            Return Nothing
        End Try
        Return doc.SelectNodes("//*[local-name()='" & p_Tag & "']")
    End Function

    Private Function toField(ByVal p_Node As XmlNode) As WD_Editfield
        Dim id As String = ""
        If p_Node.Attributes IsNot Nothing AndAlso p_Node.Attributes("id") IsNot Nothing Then
            id = p_Node.Attributes("id").Value
        End If
        Return New WD_Editfield(id, p_Node.InnerText.Trim)
    End Function

    ''' <summary>Text of the first element named p_Tag ("" if none).</summary>
    Public Function readTagSingle(ByVal p_File As String, ByVal p_Tag As String) As String
        Dim nodes As XmlNodeList = getNodes(p_File, p_Tag)
        If nodes Is Nothing OrElse nodes.Count = 0 Then Return ""
        Return nodes(0).InnerText.Trim
    End Function

    ''' <summary>Value of the element named p_Tag whose id is p_ID ("" if none).</summary>
    Public Function readTagListS(ByVal p_File As String, ByVal p_Tag As String, ByVal p_ID As String) As String
        For Each fld As WD_Editfield In readTagList(p_File, p_Tag)
            If fld.ID = p_ID Then Return fld.Value
        Next
        Return ""
    End Function

    ''' <summary>All elements named p_Tag, as WD_Editfield (ID, Value), in file order.</summary>
    Public Function readTagList(ByVal p_File As String, ByVal p_Tag As String) As ArrayList
        Dim list As New ArrayList
        Dim nodes As XmlNodeList = getNodes(p_File, p_Tag)
        If nodes Is Nothing Then Return list
        For Each nd As XmlNode In nodes
            list.Add(toField(nd))
        Next
        Return list
    End Function

    ''' <summary>Image file entries named p_Tag; Value is the file name suffix. Empty entries are left out.</summary>
    Public Function readImageFList(ByVal p_File As String, ByVal p_Tag As String) As ArrayList
        Return readFileList(p_File, p_Tag)
    End Function

    ''' <summary>Audio file entries named p_Tag; Value is the file name suffix. Empty entries are left out.</summary>
    Public Function readAudioFList(ByVal p_File As String, ByVal p_Tag As String) As ArrayList
        Return readFileList(p_File, p_Tag)
    End Function

    Private Function readFileList(ByVal p_File As String, ByVal p_Tag As String) As ArrayList
        Dim list As New ArrayList
        For Each fld As WD_Editfield In readTagList(p_File, p_Tag)
            If fld.Value <> "" Then list.Add(fld)
        Next
        Return list
    End Function

End Class
