''' <summary>
''' Exception type with the usual constructors, which all pass their arguments unchanged to
''' System.Exception.
''' </summary>
<System.Serializable()>
Public Class FileHeaderException
    Inherits System.Exception

    Public Sub New()

    End Sub

    Public Sub New(ByVal message As String)
        MyBase.New(message)
    End Sub

    Public Sub New(ByVal message As String, ByVal inner As Exception)
        MyBase.New(message, inner)
    End Sub

    ''' <summary>
    ''' The formatter calls this constructor to rebuild the exception's base fields when a
    ''' serialized instance is read back, which the Serializable attribute relies on.
    ''' </summary>
    Public Sub New( _
        ByVal info As System.Runtime.Serialization.SerializationInfo, _
        ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context)
    End Sub

End Class
