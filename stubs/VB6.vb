' Stand-in for the one class DalreTix takes from the VB6 compatibility library
' (Microsoft.VisualBasic.Compatibility), which is not to be had here: a string that keeps the
' length it was made with.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Class FixedLengthString
        Private mLength As Integer
        Private mValue As String

        Public Sub New(ByVal MaxChars As Integer)
            mLength = MaxChars
            Value = ""
        End Sub

        ' A shorter value is padded with spaces and a longer one cut to the length.
        Public Property Value() As String
            Get
                Return mValue
            End Get
            Set(ByVal value As String)
                mValue = Left(value & Space(mLength), mLength)
            End Set
        End Property
    End Class

End Namespace
