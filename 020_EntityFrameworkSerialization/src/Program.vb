Imports System.IO
Imports System.Runtime.Serialization
Imports System.Xml.Serialization

''' <summary>
''' Makes an Order with its Customer and round-trips it through the two serializers its attributes
''' prepare, printing what each one gives back.
''' </summary>
Module Program
	Sub Main()
		Dim newOrder = [Order].CreateOrder(10643)
		newOrder.OrderDate = New Date(1997, 8, 25)
		newOrder.ShipCity = "Berlin"
		newOrder.Freight = 29.46D
		newOrder.CustomerID = "ALFKI"
		' The customer travels only through the Customer navigation property; the two serializers
		' treat that property differently, which the printed lines show.
		newOrder.Customer = Customer.CreateCustomer("ALFKI", "Alfreds Futterkiste")

		Dim contractSerializer As New DataContractSerializer(GetType([Order]))
		Using stream As New MemoryStream()
			contractSerializer.WriteObject(stream, newOrder)
			' WriteObject leaves the position at the end, so the stream must be rewound or
			' ReadObject finds nothing to read.
			stream.Position = 0
			Show("DataContractSerializer", CType(contractSerializer.ReadObject(stream), [Order]))
		End Using

		Dim xmlSerializer As New XmlSerializer(GetType([Order]))
		Using writer As New StringWriter()
			' The XML stays in the StringWriter's text and is read back through a StringReader, so
			' no file is involved.
			xmlSerializer.Serialize(writer, newOrder)
			Using reader As New StringReader(writer.ToString())
				Show("XmlSerializer", CType(xmlSerializer.Deserialize(reader), [Order]))
			End Using
		End Using
	End Sub

	Private Sub Show(serializerName As String, copy As [Order])
		' A copy without a Customer prints "(none)" instead of failing on Nothing; the date uses a
		' fixed pattern, while freight follows the current culture.
		Console.WriteLine("{0}: order {1}, {2:yyyy-MM-dd}, {3}, freight {4}, customer {5}", serializerName,
			copy.OrderID, copy.OrderDate, copy.ShipCity, copy.Freight,
			If(copy.Customer Is Nothing, "(none)", copy.Customer.CustomerID & " " & copy.Customer.CompanyName))
	End Sub
End Module
