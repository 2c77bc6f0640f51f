Option Explicit On 
Option Strict On

Namespace Puzzle.Puzzle

	Public Class FrmAbout
		Inherits System.Windows.Forms.Form

		Public Sub New()
			MyBase.New()

			InitializeComponent()
		End Sub

		''' <summary>
		''' Text is centred on the outer form width, which includes the borders, so it sits slightly
		''' off the client-area centre. A 300-pixel title on a width of 460 starts at 80.
		''' </summary>
		Private Sub FrmAbout_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
			Dim g As Graphics
			Dim Pennello1 As Brush = Brushes.Aqua
			Dim Pennello2 As Brush = Brushes.Red
			Dim Font As Font
			Dim Testo As String = "Puzzle Didattico"
			Dim Testo2 As String = "realizzato da"
			Dim Testo3 As String = "Marco Rossi"
			Dim Size As SizeF
			Dim StartX As Single
			Dim StartY As Single

			' Drawing uses a new Graphics object rather than e.Graphics, so it has to be disposed
			' at the end.
			g = Me.CreateGraphics()

			' Applica il nero come colore di sfondo
			Me.BackColor = Color.Black

			' Carica un tipo di carattere...Times New Roman
			Font = New Font("Times New Roman", 32)

			' Misura la lunghezza del titolo
			Size = g.MeasureString(Testo, Font)

			' Ricava le coordinate x e y
			StartX = CSng(Me.Width / 2 - (CLng(Size.Width)) / 2)
			' The title sits 25 pixels above the top third. The next two lines go 50 and then 30
			' pixels lower.
			StartY = CSng(Me.Height / 3 - 25)

			' Disegna dall'angolo in alto a sinistra
			g.DrawString(Testo, Font, Pennello1, StartX, StartY)

			' Ridisegna il titolo con un lieve spostamento
			g.DrawString(Testo, Font, Pennello2, StartX - 2, StartY - 2)

			Font.Dispose()
			Font = New Font("Times New Roman", 14)

			' Misura la lunghezza del testo
			Size = g.MeasureString(Testo2, Font)

			' Ricava le coordinate x e y
			StartX = CLng(Me.Width \ 2) - (CLng(Size.Width) \ 2)

			' Ridisegna sotto il testo iniziale
			StartY += 50

			g.DrawString(Testo2, Font, Pennello1, StartX, StartY)

			Font.Dispose()
			Font = New Font("Times New Roman", 24)

			Size = g.MeasureString(Testo3, Font)

			StartX = CLng(Me.Width \ 2) - (CLng(Size.Width) \ 2)

			StartY += 30


			' Aqua is drawn first and red is drawn 1 pixel up and to the left on top of it, so the
			' aqua shows as a shadow. The title does the same with a 2-pixel offset.
			g.DrawString(Testo3, Font, Pennello1, StartX, StartY)
			'ombra rossa
			g.DrawString(Testo3, Font, Pennello2, StartX - 1, StartY - 1)

			Font.Dispose()
			g.Dispose()
		End Sub

	End Class

End Namespace
