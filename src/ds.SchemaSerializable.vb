' Builds the schema used for serialization by writing the DataSet's XML schema into memory, then
' parsing it back as an XmlSchema.
Partial Public Class ds
    Inherits Global.System.Data.DataSet

    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream at its end, so rewind it before the reader parses the
        ' schema.
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function

End Class
