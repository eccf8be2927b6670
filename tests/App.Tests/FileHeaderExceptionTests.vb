''' <summary>
''' Checks that FileHeaderException keeps the message and inner exception it was built with, both
''' when thrown and caught directly and after a round trip through BinaryFormatter into a memory
''' stream.
''' </summary>
Public Class FileHeaderExceptionTests

    <Fact>
    Public Sub ThrownWithMessageAndInnerIsCaughtAsItself()
        Dim inner As New InvalidDataException("no header line")
        Dim caught = Assert.Throws(Of FileHeaderException)(Sub() Throw New FileHeaderException("bad header", inner))
        Assert.Equal("bad header", caught.Message)
        Assert.Same(inner, caught.InnerException)
    End Sub

    <Fact>
    Public Sub BinaryFormatterRebuildsMessageAndInner()
        Dim formatter As New BinaryFormatter()
        Using stream As New MemoryStream()
            formatter.Serialize(stream, New FileHeaderException("bad header", New InvalidDataException("no header line")))
            ' The stream must be rewound to its start, or Deserialize would begin reading at the
            ' end of what Serialize wrote.
            stream.Position = 0
            Dim rebuilt = DirectCast(formatter.Deserialize(stream), FileHeaderException)
            Assert.Equal("bad header", rebuilt.Message)
            Assert.IsType(Of InvalidDataException)(rebuilt.InnerException)
            Assert.Equal("no header line", rebuilt.InnerException.Message)
        End Using
    End Sub

End Class
