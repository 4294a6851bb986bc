Imports System.Globalization
Imports System.Xml

''' <summary>
''' Turns the custom name band layout into the XML kept in baselist (bl_gubun 'CustomNameBandPrint',
''' column bl_etc1) and back.
''' &lt;CustomNameBandPrint&gt;&lt;np x="10" y="20"&gt;text&lt;/np&gt;...&lt;/CustomNameBandPrint&gt;
''' </summary>
Public Class CustomNamePrintRepository
    ''' <summary>
    ''' Both methods use these names, and reading takes only np elements that sit directly under the
    ''' root element.
    ''' </summary>
    Private Const RootName As String = "CustomNameBandPrint"
    Private Const ItemName As String = "np"

    ''' <summary>
    ''' Blank or unreadable XML gives an empty list, never Nothing.
    ''' </summary>
    Public Shared Function GetNpList_FromXml(xml As String) As List(Of CustomNamePrintModel)
        Dim list As New List(Of CustomNamePrintModel)
        ' VB's Trim turns Nothing into "", so a Nothing argument also gives the empty list.
        If Trim(xml) = "" Then Return list

        Dim doc As New XmlDocument
        Try
            doc.LoadXml(xml)
        Catch ex As XmlException
            ' Only XmlException is caught, so malformed text gives an empty list rather than a
            ' partial one.
            Return list
        End Try

        For Each node As XmlNode In doc.SelectNodes("/" & RootName & "/" & ItemName)
            Dim el = CType(node, XmlElement)
            Dim np As New CustomNamePrintModel
            np.text = el.InnerText
            ' A missing attribute reads as "" and becomes 0 through ToInteger.
            np.xValue = ToInteger(el.GetAttribute("x"))
            np.yValue = ToInteger(el.GetAttribute("y"))
            list.Add(np)
        Next
        Return list
    End Function

    Public Shared Function GetXml_FromNpList(npList As List(Of CustomNamePrintModel)) As String
        Dim doc As New XmlDocument
        Dim root = doc.CreateElement(RootName)
        doc.AppendChild(root)

        If npList IsNot Nothing Then
            For Each np In npList
                Dim el = doc.CreateElement(ItemName)
                ' The invariant culture keeps the numbers in the form that ToInteger parses back.
                el.SetAttribute("x", np.xValue.ToString(CultureInfo.InvariantCulture))
                el.SetAttribute("y", np.yValue.ToString(CultureInfo.InvariantCulture))
                el.InnerText = If(np.text, "")
                root.AppendChild(el)
            Next
        End If
        ' Only the root element's markup is returned, with no XML declaration.
        Return root.OuterXml
    End Function

    Private Shared Function ToInteger(value As String) As Integer
        Dim result As Double
        ' Fractions are rounded to even: "12.6" gives 13 and "2.5" gives 2. Text that is not a
        ' number gives 0. A value outside the Integer range makes CInt throw OverflowException.
        If Double.TryParse(value, NumberStyles.Float, CultureInfo.InvariantCulture, result) Then Return CInt(Math.Round(result))
        Return 0
    End Function
End Class
