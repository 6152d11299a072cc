''' <summary>
''' Declares six procedures and a Boolean wf_Isvalid; only wp_Fill takes an argument, an sqlQuery
''' string.
''' </summary>
Public Interface IMethods
	Sub wp_Add()
	Sub wp_Edit()
	Sub wp_Delete()
	Sub wp_Fill(ByVal sqlQuery As String)
	Sub wp_Retrieve()
	Sub wp_Clear()
	Function wf_Isvalid() As Boolean
End Interface
