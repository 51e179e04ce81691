Public Class frmProgress

	''' <summary>
	''' Passing 0 for both Min and Max hides the bar and leaves a message-only window.
	''' </summary>
	Friend Sub New(ByVal Parent As IsZaltevexBase, ByVal Message As String, Min As Integer, ByVal Max As Integer)

		InitializeComponent()

		MyBase.TopLevel = True
		MyBase.TopMost = True
		MyBase.DoubleBuffered = True
		MyBase.CenterToScreen()

		If Min = 0 And Max = 0 Then
			ProgressBar1.Visible = False
		Else
			ProgressBar1.Visible = True
		End If

		LabelMessage.Text = Message

		With ProgressBar1
			.Minimum = Min
			.Maximum = Max
			.Value = Min
			.ForeColor = Parent.IxnoviaColor
		End With

		Me.Refresh()
		MyBase.TopMost = True
		Me.Refresh()

	End Sub

	''' <summary>
	''' Text of the LabelMessage
	''' </summary>
	Friend Property Message() As String
		Get
			Return LabelMessage.Text
		End Get
		Set(ByVal Value As String)
			' Calls from another thread are dropped without effect, so set Message from the UI
			' thread.
			If LabelMessage.InvokeRequired = False Then
				LabelMessage.Text = Value
				LabelMessage.Update()
				My.Application.DoEvents()
			End If

		End Set
	End Property

	''' <summary>
	''' progress bar minimum
	''' </summary>
	Friend Property Min() As Integer
		Get
			Return ProgressBar1.Minimum
		End Get
		Set(ByVal Value As Integer)
			ProgressBar1.Minimum = Value
		End Set
	End Property

	''' <summary>
	''' progress bar maximum
	''' </summary>
	Friend Property Max() As Integer
		Get
			Return ProgressBar1.Maximum
		End Get
		Set(ByVal Value As Integer)
			ProgressBar1.Maximum = Value
		End Set
	End Property


	''' <summary>
	''' value property; a value below zero is ignored
	''' </summary>
	Friend Property ProgressValue() As Integer
		Get
			Return ProgressBar1.Value
		End Get
		Set(ByVal Value As Integer)

			' Value must lie within Min..Max or the ProgressBar throws; negatives are skipped, but
			' events are still pumped below.
			If Value >= 0 Then

				Dim previousValue As Integer = ProgressBar1.Value
				ProgressBar1.Value = Value
				If ProgressBar1.InvokeRequired = False Then
					' Repaints only when progress advances, so repeated or lower values cause no
					' redraw.
					If Value > previousValue Then
						ProgressBar1.Refresh()
						LabelMessage.Refresh()
					End If
				End If
			End If
			' This pumping is what lets a Cancel click reach ButtonCancel_Click while the caller
			' loops on the UI thread.
			If ShowCancelButton = True Then
				' only process events when the cancel button is shown
				My.Application.DoEvents()
			End If

		End Set
	End Property



	''' <summary>
	''' Shows the button to stop progress
	''' </summary>
	Friend Property ShowCancelButton() As Boolean

		Get
			Return ButtonCancel.Visible
		End Get
		Set(ByVal Value As Boolean)
			ButtonCancel.Visible = Value
			Me.Refresh()
		End Set

	End Property

	Private _CancelButtonPressed As Boolean = False

	''' <summary>
	''' the button has been pressed
	''' </summary>
	Friend ReadOnly Property CancelButtonPressed() As Boolean
		Get
			Return _CancelButtonPressed
		End Get
	End Property


	Private Sub frmProgress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown


		LabelMessage.Refresh()
		ProgressBar1.Refresh()
		My.Application.DoEvents()
		Me.Refresh()

		MyBase.BackColor = MyBase.BackColor

		Me.Refresh()

	End Sub


	''' <summary>
	''' event if the cancel button is pressed
	''' </summary>
	Friend Event ProcessCanceled()

	Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
		' Set before raising the event so both handlers and pollers see it; nothing here resets
		' it.
		_CancelButtonPressed = True
		RaiseEvent ProcessCanceled()

	End Sub

End Class
