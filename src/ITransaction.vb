''' <summary>
''' Declares the same seven members as IMaster: parameterless procedures plus wf_Isvalid returning
''' Boolean.
''' </summary>
Public Interface ITransaction
	Sub wp_Add()
	Sub wp_Edit()
	Sub wp_Delete()
	Sub wp_Fill()
	Sub wp_Retrieve()
	Sub wp_Clear()
	Function wf_Isvalid() As Boolean
End Interface
