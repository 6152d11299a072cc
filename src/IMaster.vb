''' <summary>
''' Declares six parameterless procedures and a Boolean wf_Isvalid for implementing classes to
''' provide.
''' </summary>
Public Interface IMaster
	Sub wp_Add()
	Sub wp_Edit()
	Sub wp_Delete()
	Sub wp_Fill()
	Sub wp_Retrieve()
	Sub wp_Clear()
	Function wf_Isvalid() As Boolean
End Interface
