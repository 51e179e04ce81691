''' <summary>
''' Application exception whose only content is the message text passed to its constructor.
''' </summary>
Friend Class FTPException
	Inherits ApplicationException

	Friend Sub New(ByVal Message As String)
		MyBase.New(Message)
	End Sub


End Class
