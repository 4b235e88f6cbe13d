' Creates objects from type names given as strings, looking them up case-insensitively in the
' entry assembly and showing a message box if creation throws.
Imports System.Reflection
Public Class ObjectFinder
	Public Shared Function CreateObjectInstance(ByVal objectName As String) As Object
		Try
			' A name without a dot gets the entry assembly's name as prefix, so "Main" becomes
			' "AssemblyName.Main".
			If objectName.LastIndexOf(".") = -1
				objectName = Assembly.GetEntryAssembly().GetName().Name & "." & objectName
			End If
			' An unknown type returns Nothing here without reaching the Catch.
			Return Assembly.GetEntryAssembly().CreateInstance(objectName, True)
		Catch ex As Exception
			MsgBox("Object Not found :" & ex.Message)
			Return nothing
		End Try
	End Function
	
	Public Shared Function CreateForm(ByVal formName As String) As Object
		Return ObjectFinder.CreateObjectInstance(formName)
	End Function
End Class
