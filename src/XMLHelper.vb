Imports System.Xml.Linq
''' <summary>
''' Request and response XML of the PDCX control (MercuryPay). BuildXMLRequest wraps the fields in
''' TStream and the given section ("Admin" or "Transaction"); a value that is itself a dictionary
''' becomes a child element with its own fields (Amount, Account, TranInfo). ParseXMLResponse
''' flattens the answer into its leaf elements by name (CmdStatus, TextResponse, AcctNo, AuthCode,
''' RefNo, RecordNo, ...).
''' </summary>
Module XMLHelper

    Function BuildXMLRequest(ByVal fields As Dictionary(Of String, Object), ByVal section As String) As XElement
        Return New XElement("TStream", FieldsElement(section, fields))
    End Function

    Private Function FieldsElement(ByVal name As String, ByVal fields As Dictionary(Of String, Object)) As XElement
        Dim element As New XElement(name)
        For Each field As KeyValuePair(Of String, Object) In fields
            If TypeOf field.Value Is Dictionary(Of String, Object) Then
                element.Add(FieldsElement(field.Key, field.Value))
            Else
                element.Add(New XElement(field.Key, Convert.ToString(field.Value, Globalization.CultureInfo.InvariantCulture)))
            End If
        Next
        Return element
    End Function

    Function ParseXMLResponse(ByVal xml As String) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For Each element As XElement In XElement.Parse(xml).Descendants()
            If Not element.HasElements Then result(element.Name.LocalName) = element.Value
        Next
        Return result
    End Function

End Module
