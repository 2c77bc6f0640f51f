Option Explicit On 
Option Strict On
Imports System.Drawing
Imports System.Windows.Forms

Namespace Puzzle.Puzzle

	''' <summary>
	''' The grids are fixed at 5 by 5 (rec, MyBitmap, MyArray, lettere), so n must be between 1 and
	''' 5. MyArray(k) holds the tile drawn in cell k, and the puzzle is solved when MyArray(k) = k
	''' for every k.
	''' </summary>
	Public Class MyPuzzle
		Private lar, alt As Single
		Private larS, altS As Double
		Public rec(4, 4), recA_P(4, 4) As Rectangle
		Public MyBitmap(24) As Bitmap
		Public MyArray(24) As Integer
		Public QuadroScelto, QuadroScambio, QuadroTemp As Integer
		Public QuadroSceltoVal, QuadroScambioVal As Integer
		Public DimOr, DimVer As Integer
		Public NormIm As Image
		Public GrigliaColor As Color = Color.Fuchsia
		Private P_sp As Integer = 5
		Private P_dist As Integer = 25
		Public FlipOriz, FlipVert, FlipXY, Normal As Boolean
		Private P_Form() As Form
		Private lettere() As String = New String() {"A", "B", "C", "D", "E"}
		Public primo As Boolean
		Private RiM As Boolean


		' Prende un'immagine bitmap e la forza in una 780x560
		Private Function Norm(ByVal Img As Bitmap) As Image
			'nel caso l'immagine non fosse 780x560, la renderebbe tale
			Dim i, j As Integer
			' The scale shrinks in steps of 0.01 until both sides are under 780x560. A 1000x500
			' picture stops near 0.77, giving 770x385. A picture that already fits keeps scale 1.
			' lar and alt stay set for Dai_Puzzle and Redraw.
			Dim ScaleF As Double = 1

			' Calcola considerando lo zoom
			Do
				lar = CSng(Img.Width * ScaleF)
				alt = CSng(Img.Height * ScaleF)
				If alt < 560 AndAlso lar < 780 Then Exit Do Else ScaleF += -0.01
			Loop

			Dim b As Bitmap = New Bitmap(Img.Width, Img.Height)

			' Legge i pixel e li scrive nel doppio contenitore condizionato allo Zoom
			For i = 0 To Img.Width - 1
				For j = 0 To Img.Height - 1
					Dim ColoreBit As Color = Img.GetPixel(i, j)
					b.SetPixel(CInt(i * ScaleF), CInt(j * ScaleF), ColoreBit)
				Next
			Next
			NormIm = b
			Return b

		End Function

		Public Sub Dai_Puzzle(ByVal h As Graphics, ByVal Im As Bitmap, ByVal P_color As Color, ByVal n As Integer)
			Dim i, j As Integer


			' Controlla se è attivo un Flag e in caso capovolge l'immagine
			If FlipXY = True Then
				' RotateFlip changes the caller's bitmap in place. Only one flip is applied, and
				' FlipXY takes precedence.
				Im.RotateFlip(RotateFlipType.RotateNoneFlipXY)
			ElseIf FlipOriz = True Then
				Im.RotateFlip(RotateFlipType.RotateNoneFlipX)
			ElseIf FlipVert = True Then
				Im.RotateFlip(RotateFlipType.RotateNoneFlipY)
			End If

			Im = DirectCast(Norm(Im), Bitmap)

			' Tile size comes from the scaled picture: 770 wide with n = 5 gives 154.
			larS = lar / n
			altS = alt / n

			h.Clear(P_color)

			'fa 25 cicli (5X5) e crea tutti i rettangoli da portare nn un double array a 2 dimensioni
			For i = 0 To n - 1
				For j = 0 To n - 1
					' Dimensioni area array di rettangoli
					rec(i, j) = New Rectangle(CInt(larS * j), CInt(altS * i), CInt(larS), CInt(altS))
					Dim f As Bitmap = New Bitmap(CInt(larS), CInt(altS))
					'Disegno nella tavolozza i 25 quadretti
					Dim g As Graphics = Graphics.FromImage(f)

					g.DrawImage(Im, 0, 0, rec(i, j), GraphicsUnit.Pixel)
					g.Dispose()
					MyBitmap(i * n + j) = f
					' Identity order leaves the board solved. RiM is False, so scambio plays no
					' applause until Ridisegna shuffles.
					MyArray(i * n + j) = i * n + j
				Next
			Next

			primo = True	'segna che puoi iniziare a scegliere
			RiM = False		'resetta la variabile algoritmo
		End Sub

		Public Sub Ridisegna(ByVal h As Graphics, ByVal Im As Image, ByVal P_color As Color, ByVal n As Integer)
			primo = True
			Dim i, t, u As Integer
			Dim arr(24) As Integer		 ' array di controllo

			Dim MaxD As Integer = n * n   ' dimensione del player
			Randomize()
			For i = 0 To MaxD - 1
				arr(i) = 0
			Next


			' mischiamento array quadretti
			For u = 0 To MaxD - 1
				' Draws t again until it finds an unused index, so MyArray ends up as a
				' permutation of 0 to MaxD-1. CInt rounding lets t reach MaxD-1.
				Do
					t = CInt(Rnd() * (MaxD - 1))  ' random che trova indici mai usati -1 l'ho inserita perchè se capitava 25 usciva il numero 24
				Loop Until arr(t) = 0
				arr(t) = 1
				MyArray(u) = t
			Next
			Redraw(h, Im, P_color, n)	'questo in effetti è il disegno puro
			primo = True	'segna che puoi iniziare a scegliere (in realtà nn scegli)
			RiM = True	'segna che l'algoritmo è attivo (true)
		End Sub

		' Questa routine prende gli elementi con gli indici salvati nell'array e vi ridisegna sopra Griglia con i numeri
		Public Function Redraw(ByVal h As Graphics, ByVal Im As Image, ByVal P_color As Color, ByVal n As Integer) As Boolean
			Dim i, j, t, u As Integer
			Dim pen_grig As Pen = New Pen(GrigliaColor, 1)

			'basta cambiare la grandezza tavolozza in tutte le routines che hanno gli stessi valori... LAVORO SPORCO!!!
			h.Clear(P_color)
			h.FillRectangle(Brushes.DarkGreen, P_sp, P_sp, CInt(lar) + P_sp, CInt(alt) + P_sp)

			' Ridisegna le immagini rettangolari
			For i = 0 To n - 1
				For j = 0 To n - 1
					' Cell (i, j) shows the tile whose index is stored in MyArray(i*n+j).
					h.DrawImage(MyBitmap(MyArray(i * n + j)), rec(i, j))
					h.DrawRectangle(pen_grig, rec(i, j))
				Next
			Next


			Dim Pennello1 As Brush = Brushes.Red
			Dim Pennello2 As Brush = Brushes.Aqua
			Dim Font As Font = New Font("Times New Roman", 24)
			Dim Size As SizeF = h.MeasureString(lettere(0), Font)
			Dim StartX, StartY As Single

			' Tracciamento lettere
			For u = 0 To n - 1
				StartX = lar + 29
				' Row letters go 29 pixels to the right of the picture, centred in each row. With
				' alt 385 and n 5, row 2 is centred at 154 + 38.5. The size of "A" is used for
				' every label.
				StartY = CInt(alt / n) * u + (alt / n / 2 - Size.Height / 2)
				h.DrawString(lettere(u), Font, Pennello1, StartX + 2, StartY + 2)
				h.DrawString(lettere(u), Font, Pennello2, StartX, StartY)
			Next

			' Tracciamento Numeri
			For t = 0 To n - 1
				StartX = CInt(lar / n) * t + (lar / n / 2 - Size.Width / 2)
				StartY = alt + 29
				h.DrawString((t + 1).ToString(), Font, Pennello1, StartX + 2, StartY + 2)
				h.DrawString((t + 1).ToString(), Font, Pennello2, StartX, StartY)
			Next

			pen_grig.Dispose()
			Font.Dispose()
			Return True
		End Function

		Public Function Ante_prima(ByVal h As Graphics, ByVal n As Integer, ByVal X As Integer, ByVal Y As Integer) As Boolean
			Dim i, j As Integer

			For i = 0 To n - 1
				For j = 0 To n - 1
					' The preview repeats the board at offset X, Y with the same tile size, so
					' Dai_Puzzle must have run first.
					recA_P(i, j) = New Rectangle(CInt(larS * j + X), CInt(altS * i + Y), CInt(larS), CInt(altS))
					h.DrawImage(MyBitmap(MyArray(i * n + j)), recA_P(i, j))
					h.DrawRectangle(Pens.Blue, recA_P(i, j))
				Next
			Next
			Return True
		End Function

		Public Sub scambio(ByVal h As Graphics, ByVal Im As Image, ByVal P_color As Color, ByVal n As Integer)
			Dim t As Integer

			Redraw(h, Im, P_color, n) 'ridisegna il tutto svolgendo eventuali scambi
			primo = True ' se il primo clic + OK e poi va avanti
			Dim solved As Integer = 0

			' Controllo della soluzione
			For t = 0 To n * n - 1
				If MyArray(t) = t Then solved += 1
			Next

			' RiM makes the applause play only once per shuffle, and it is cleared afterwards.
			If solved >= n * n And RiM = True Then

				Dim Filename As String = "Files\applause.wav"
				' The path is read as a file and the call returns at once. Passing a String selects
				' the ByRef String overload.
				WinRes.PlaySound(Filename, IntPtr.Zero, WinRes.SND_FILENAME Or WinRes.SND_ASYNC)
				MsgBox("Puzzle terminato!", MsgBoxStyle.OkOnly)
				RiM = False
			End If
		End Sub

	End Class

End Namespace
