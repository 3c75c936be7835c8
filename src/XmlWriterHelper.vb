Imports System.Globalization
Imports System.Xml

Friend NotInheritable Class XmlWriterHelper

    ''' <summary>Scrive un elemento con il valore come testo XML.</summary>
    Friend Shared Sub WriteElement(ByVal wri As XmlWriter, ByVal name As String, ByVal value As Object)
        wri.WriteElementString(name, Convert.ToString(value, CultureInfo.InvariantCulture))
    End Sub

End Class
