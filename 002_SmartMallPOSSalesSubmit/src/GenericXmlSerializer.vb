' Turns objects into XML text and back with XmlSerializer, using UTF-8 byte arrays to pass between
' strings and streams. SerializeObject writes into a memory stream, reads the bytes back and
' decodes them, and any exception there yields String.Empty instead of propagating.
' DeserializeObject encodes the string to UTF-8 and lets the serializer read that stream, so
' malformed XML or a type mismatch throws to the caller.
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Xml
Imports System.Xml.Serialization

Public Class GenericXmlSerializer

    Public Shared Function UTF8ByteArrayToString(characters As Byte()) As String
        ' A default UTF8Encoding replaces invalid byte sequences with U+FFFD instead of throwing.
        Dim encoding As UTF8Encoding = New UTF8Encoding()
        Dim constructedString As String = encoding.GetString(characters)
        Return (constructedString)
    End Function


    Public Shared Function StringToUTF8ByteArray(pXmlString As String) As Byte()
        Dim encoding As UTF8Encoding = New UTF8Encoding()
        Dim byteArray() As Byte = encoding.GetBytes(pXmlString)
        Return byteArray
    End Function

    Public Shared Function SerializeObject(Of T)(obj As T) As String
        Try
            Dim xmlString As String = Nothing
            Dim memoryStream As MemoryStream = New MemoryStream()

            Dim xs As XmlSerializer = New XmlSerializer(GetType(T))
            ' The encoding writes no byte-order mark, so the returned text
            ' does not start with U+FEFF.
            Dim xmlTextWriter As XmlTextWriter = New XmlTextWriter(memoryStream, New UTF8Encoding(False))
            xs.Serialize(xmlTextWriter, obj)
            memoryStream = xmlTextWriter.BaseStream
            xmlString = UTF8ByteArrayToString(memoryStream.ToArray())

            memoryStream.Dispose()

            Return xmlString
        Catch
            ' An empty string marks failure, so callers must test for it rather than catch an
            ' exception.
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Method that deserializes the generic object
    ''' </summary>
    Public Shared Function DeserializeObject(Of T)(xml As String) As T
        Dim xs As XmlSerializer = New XmlSerializer(GetType(T))
        Dim memoryStream As MemoryStream = New MemoryStream(StringToUTF8ByteArray(xml))
        Dim xmlTextWriter As XmlTextWriter = New XmlTextWriter(memoryStream, Encoding.UTF8)
        Dim tmpobj As T = CType(xs.Deserialize(memoryStream), T)
        memoryStream.Dispose()
        Return tmpobj
    End Function


End Class
