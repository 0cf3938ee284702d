Namespace Forms
Partial Public Class frmMain
	Inherits ComponentFactory.Krypton.Toolkit.KryptonForm

	''' <summary>
	''' Shared across all frmMain instances and outlives each; Dispose leaves it untouched.
	''' </summary>
	Private Shared _sharedCollection As New Collection

	' Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso _components IsNot Nothing Then
			_components.Dispose()
			If Not (_menuPopup Is Nothing) Then _menuPopup.Dispose()
			If Not (_contextPopup Is Nothing) Then _contextPopup.Dispose()
			If Not (_activePopup Is Nothing) Then _activePopup.Dispose()
		End If
		' Runs even when disposing is False, so base cleanup always happens.
		MyBase.Dispose(disposing)
	End Sub

	' Required by the Windows Form Designer

End Class
End Namespace
