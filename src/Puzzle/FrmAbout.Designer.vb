Namespace Puzzle.Puzzle

	Partial Public Class FrmAbout
		Inherits System.Windows.Forms.Form

		Private components As System.ComponentModel.IContainer

		Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
			MyBase.Dispose(Disposing)
		End Sub

#Region " Codice generato da Progettazione Windows Form "

		<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
			Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
			Me.ClientSize = New System.Drawing.Size(448, 310)
			Me.Name = "FrmAbout"
			Me.Text = "Puzzle didattico"

		End Sub

#End Region

	End Class

End Namespace
