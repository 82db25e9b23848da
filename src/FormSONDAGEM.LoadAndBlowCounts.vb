' Edits the blow-count table of a boring log inside a ZwCAD form. Each row holds a depth and three
' pairs of blow count and penetration, stored as text in GOLPES rows 1 to NG and kept in ascending
' order of depth. CMDOK takes the text boxes and either overwrites the row whose depth text
' matches or merges a new row into place through the scratch array GOLPESV, and CMDDEL removes the
' row at ILB the same way. After each change the list box is rebuilt from GOLPES, and selecting a
' list entry copies its row back into the boxes and sets ILB. Validating handlers normalise the
' depth and pad the count fields before they are stored, and Load reads values from ZwCAD user
' variables and fills the soil-type lists.
Option Strict Off
Option Explicit On
Imports ZwSoft.ZwCAD.Runtime
Imports ZwSoft.ZwCAD.ApplicationServices
Imports ZwSoft.ZwCAD.DatabaseServices
Imports ZwSoft.ZwCAD.Geometry
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FormSONDAGEM
	Inherits System.Windows.Forms.Form
	Dim I As Short
	Dim J As Short
	Dim K As Short
	''' <summary>
	''' Number of stored blow-count rows; rows 1 to NG of GOLPES are valid and row 0 is never
	''' filled.
	''' </summary>
	Dim NG As Short
	Dim NM As Short
	''' <summary>
	''' ILB is the zero-based list index of the current row, so it points at GOLPES row ILB + 1,
	''' with -1 meaning none; ILBM and NM are reset with it at load.
	''' </summary>
	Dim ILB, ILBM As Short
	Dim TXT As String
	Dim XARQDAT As String
	Dim XARQTXT As String
	Dim XARQREF As String
	Dim XNOME As String
	Dim FLAGGEO As Boolean
	''' <summary>
	''' Becomes True after every add, update or delete, and is cleared at the end of Load.
	''' </summary>
	Dim FLAGSALVAR As Boolean
	''' <summary>
	''' In CMDOK it stays True only when the depth is not empty and matches no stored depth, which
	''' means a new row is inserted.
	''' </summary>
	Dim FLAGINS As Boolean
	''' <summary>
	''' Columns 1 to 7 are the depth, then blow count and penetration for each segment in the order
	''' TXTGO1S, TXTCA1S, TXTGO2S, TXTCA2S, TXTGO3S, TXTCA3S; the table has room for 101 rows.
	''' </summary>
	Dim GOLPES(101, 7) As String
	''' <summary>
	''' Scratch table into which rows are merged in order on insert and delete before being copied
	''' back over GOLPES.
	''' </summary>
	Dim GOLPESV(101, 7) As String
	''' <summary>
	''' Parallel soil-type lists for indices 0 to 10: LMC holds the names loaded into the combo
	''' boxes and LMN a code of at most six characters.
	''' </summary>
	Dim LMC(10) As String
	Dim LMN(10) As String
	Dim TIPOREL() As String = {"PADRAO"}

	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents CMDFR1 As System.Windows.Forms.Button
	Public WithEvents CMDFR2 As System.Windows.Forms.Button
	Public WithEvents CMDFR3 As System.Windows.Forms.Button
	Public WithEvents FRMSONDAGEM As System.Windows.Forms.GroupBox
	Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
	Public WithEvents ComboBox2 As System.Windows.Forms.ComboBox
	Public WithEvents ComboBox3 As System.Windows.Forms.ComboBox
	Public WithEvents TXTTEXTO1 As System.Windows.Forms.TextBox
	Public WithEvents TXTTEXTO2 As System.Windows.Forms.TextBox
	Public WithEvents TXTTEXTO3 As System.Windows.Forms.TextBox
	Public WithEvents ComboBox4 As System.Windows.Forms.ComboBox
	Public WithEvents TXTTEXTO As System.Windows.Forms.TextBox
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents TXTPROFS As System.Windows.Forms.TextBox
	Public WithEvents TXTCA1S As System.Windows.Forms.TextBox
	Public WithEvents TXTGO1S As System.Windows.Forms.TextBox
	Public WithEvents TXTCA2S As System.Windows.Forms.TextBox
	Public WithEvents TXTGO2S As System.Windows.Forms.TextBox
	Public WithEvents TXTCA3S As System.Windows.Forms.TextBox
	Public WithEvents TXTGO3S As System.Windows.Forms.TextBox
	Public WithEvents LBGOLPES As System.Windows.Forms.ListBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox

	Private Sub CMDOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDOK.Click

		FLAGINS = True

		' An exact text match on the depth means update in place; depths are normalised to 00.00
		' form on leaving the box, so 3.5 and 03.50 end up as the same text.
		If NG > 0 Then
			For I = 1 To NG
				If TXTPROFS.Text = GOLPES(I, 1) Then
					FLAGINS = False
					GOLPES(I, 1) = TXTPROFS.Text
					' Each count field is padded to two characters; the row keeps its position
					' because its depth is unchanged.
					GOLPES(I, 2) = VB6.Format(TXTGO1S.Text, "@@")
					GOLPES(I, 3) = VB6.Format(TXTCA1S.Text, "@@")
					GOLPES(I, 4) = VB6.Format(TXTGO2S.Text, "@@")
					GOLPES(I, 5) = VB6.Format(TXTCA2S.Text, "@@")
					GOLPES(I, 6) = VB6.Format(TXTGO3S.Text, "@@")
					GOLPES(I, 7) = VB6.Format(TXTCA3S.Text, "@@")
					ILB = I - 1
				End If
			Next I
		End If
		If TXTPROFS.Text = "" Then
			FLAGINS = False
		End If

		If FLAGINS Then
			I = 1
			K = 1
			' Copies every row whose depth is numerically smaller, using Val so the order is
			' numeric rather than by text.
			While Val(TXTPROFS.Text) > Val(GOLPES(I, 1)) And I <= NG
				For J = 1 To 7
					GOLPESV(K, J) = GOLPES(I, J)
				Next J
				I = I + 1
				K = K + 1
			End While

			' Example: depths 01.00, 02.00, 04.00 and new 03.00; the loop copies two rows and
			' stops with I = 3 and K = 3, so the new row is row 3, ILB = 2, and 04.00 moves to row
			' 4.
			ILB = K - 1
			GOLPESV(K, 1) = TXTPROFS.Text
			GOLPESV(K, 2) = TXTGO1S.Text
			GOLPESV(K, 3) = TXTCA1S.Text
			GOLPESV(K, 4) = TXTGO2S.Text
			GOLPESV(K, 5) = TXTCA2S.Text
			GOLPESV(K, 6) = TXTGO3S.Text
			GOLPESV(K, 7) = TXTCA3S.Text
			K = K + 1

			While I <= NG
				For J = 1 To 7
					GOLPESV(K, J) = GOLPES(I, J)
				Next J
				I = I + 1
				K = K + 1
			End While

			' NG grows only after the merge, then all NG merged rows are copied back over GOLPES.
			NG = NG + 1
			For I = 1 To NG
				For J = 1 To 7
					GOLPES(I, J) = GOLPESV(I, J)
				Next J
			Next I
		End If

		' The list is rebuilt from GOLPES with fixed spacing, so list index n shows row n + 1.
		LBGOLPES.Items.Clear()
		For I = 1 To NG
			LBGOLPES.Items.Add(GOLPES(I, 1) & "    " & GOLPES(I, 2) & "    " & GOLPES(I, 3) & "       " & GOLPES(I, 4) & "    " & GOLPES(I, 5) & "        " & GOLPES(I, 6) & "    " & GOLPES(I, 7))
		Next I

		' Changing the selection raises SelectedIndexChanged, which loads that row into the boxes;
		' they are cleared afterwards for the next entry.
		LBGOLPES.SelectedIndex = ILB
		TXTPROFS.Focus()
		TXTPROFS.Text = ""
		TXTGO1S.Text = ""
		TXTCA1S.Text = ""
		TXTGO2S.Text = ""
		TXTCA2S.Text = ""
		TXTGO3S.Text = ""
		TXTCA3S.Text = ""
		FLAGSALVAR = True
	End Sub

	Private Sub CMDDEL_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDDEL.Click

		' Deletes the row at ILB, which LBGOLPES_SelectedIndexChanged sets from the selection;
		' with no selection only the list and boxes are refreshed.
		If LBGOLPES.SelectedIndex > -1 Then
			K = 1
			For I = 1 To NG
				' List index ILB is row ILB + 1; every other row is copied in order into GOLPESV.
				If (ILB <> I - 1) Then
					For J = 1 To 7
						GOLPESV(K, J) = GOLPES(I, J)
					Next J
					K = K + 1
				End If
			Next I
			NG = NG - 1
			' Example: NG = 3 with ILB = 2 (the last row) gives NG = 2 and ILB = 1, so the new
			' last row is selected; deleting the only row leaves NG = 0 and ILB = -1.
			If ILB = NG Then
				ILB = ILB - 1
			End If
			For I = 1 To NG
				For J = 1 To 7
					GOLPES(I, J) = GOLPESV(I, J)
				Next J
			Next I
		End If
		LBGOLPES.Items.Clear()
		For I = 1 To NG
			LBGOLPES.Items.Add(GOLPES(I, 1) & "    " & GOLPES(I, 2) & "    " & GOLPES(I, 3) & "       " & GOLPES(I, 4) & "    " & GOLPES(I, 5) & "        " & GOLPES(I, 6) & "    " & GOLPES(I, 7))
		Next I
		LBGOLPES.SelectedIndex = ILB
		TXTPROFS.Focus()
		TXTPROFS.Text = ""
		TXTGO1S.Text = ""
		TXTCA1S.Text = ""
		TXTGO2S.Text = ""
		TXTCA2S.Text = ""
		TXTGO3S.Text = ""
		TXTCA3S.Text = ""
		FLAGSALVAR = True

	End Sub

	''' <summary>
	''' Val reads only a period as decimal point, while Format may write a comma under the system
	''' locale, and the loop turns that comma back into a period. Example: 3.5 gives 3.5, then 03,50
	''' or 03.50, then 03.50.
	''' </summary>
	Private Sub TXTPROFS_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTPROFS.LostFocus
		If Not TXTPROFS.Text = "" Then
			TXTPROFS.Text = VB6.Format(Val(TXTPROFS.Text), "00.00")
			TXT = ""
			' Only the first five characters are kept, so 123.4 formats to 123,40 and ends as
			' 123.4.
			For I = 1 To 5
				If Mid(TXTPROFS.Text, I, 1) = "," Then
					TXT = TXT & "."
				Else
					TXT = TXT & Mid(TXTPROFS.Text, I, 1)
				End If
			Next I
			TXTPROFS.Text = TXT
		End If
	End Sub

	''' <summary>
	''' Same normalisation as the LostFocus handler; running both leaves 03.50 unchanged, since Val
	''' reads it back as 3.5.
	''' </summary>
	Private Sub TXTPROFS_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTPROFS.Validating
		If Not TXTPROFS.Text = "" Then
			TXTPROFS.Text = VB6.Format(Val(TXTPROFS.Text), "00.00")
			TXT = ""
			For I = 1 To 5
				If Mid(TXTPROFS.Text, I, 1) = "," Then
					TXT = TXT & "."
				Else
					TXT = TXT & Mid(TXTPROFS.Text, I, 1)
				End If
			Next I
			TXTPROFS.Text = TXT
		End If
	End Sub

	Private Sub TXTGO1S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTGO1S.Validating
		' An empty box becomes two spaces so Format has text to pad; only this first segment is
		' upper-cased.
		If TXTGO1S.Text = "" Then
			TXTGO1S.Text = "  "
		End If
		TXTGO1S.Text = StrConv(TXTGO1S.Text, VbStrConv.Uppercase)
		' The ! makes the @ placeholders fill from the left, so 5 becomes 5 followed by a space.
		TXTGO1S.Text = VB6.Format(TXTGO1S.Text, "!@@")
		' Not applies to the comparison, so a non-blank blow count with a blank penetration gets
		' the default 15.
		If Not Trim(TXTGO1S.Text) = "" And Trim(TXTCA1S.Text) = "" Then
			TXTCA1S.Text = "15"
		End If
	End Sub

	''' <summary>
	''' Same padding and default penetration as the first segment, without upper-casing.
	''' </summary>
	Private Sub TXTGO2S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTGO2S.Validating
		If TXTGO2S.Text = "" Then
			TXTGO2S.Text = "  "
		End If
		TXTGO2S.Text = VB6.Format(TXTGO2S.Text, "!@@")
		If Not Trim(TXTGO2S.Text) = "" And Trim(TXTCA2S.Text) = "" Then
			TXTCA2S.Text = "15"
		End If

	End Sub

	Private Sub TXTGO3S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTGO3S.Validating
		If TXTGO3S.Text = "" Then
			TXTGO3S.Text = "  "
		End If
		TXTGO3S.Text = VB6.Format(TXTGO3S.Text, "!@@")
		If Not Trim(TXTGO3S.Text) = "" And Trim(TXTCA3S.Text) = "" Then
			TXTCA3S.Text = "15"
		End If

	End Sub

	''' <summary>
	''' Pads the penetration to two characters; a blank one stays two spaces, which the blow-count
	''' handlers see as blank through Trim.
	''' </summary>
	Private Sub TXTCA1S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTCA1S.Validating
		If TXTCA1S.Text = "" Then
			TXTCA1S.Text = "  "
		End If
		TXTCA1S.Text = VB6.Format(TXTCA1S.Text, "!@@")
	End Sub

	Private Sub TXTCA2S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTCA2S.Validating
		If TXTCA2S.Text = "" Then
			TXTCA2S.Text = "  "
		End If
		TXTCA2S.Text = VB6.Format(TXTCA2S.Text, "!@@")
	End Sub

	Private Sub TXTCA3S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTCA3S.Validating
		If TXTCA3S.Text = "" Then
			TXTCA3S.Text = "  "
		End If
		TXTCA3S.Text = VB6.Format(TXTCA3S.Text, "!@@")
	End Sub

	Private Sub TXTPROFS_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTPROFS.KeyPress
		' Enter moves focus to the next control, which also runs the Validating handler of the box
		' being left.
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	Private Sub TXTGO1S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTGO1S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	''' <summary>
	''' Offers 15 as the default penetration and selects it so typing replaces it.
	''' </summary>
	Private Sub TXTCA1S_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTCA1S.Enter
		If TXTCA1S.Text = "" Then
			TXTCA1S.Text = "15"
		End If
		TXTCA1S.SelectAll()
	End Sub

	Private Sub TXTCA1S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTCA1S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	Private Sub TXTGO2S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTGO2S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	Private Sub TXTCA2S_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTCA2S.Enter
		If TXTCA2S.Text = "" Then
			TXTCA2S.Text = "15"
		End If
		TXTCA2S.SelectAll()
	End Sub

	Private Sub TXTCA2S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTCA2S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	Private Sub TXTGO3S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTGO3S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	Private Sub TXTCA3S_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTCA3S.Enter
		If TXTCA3S.Text = "" Then
			TXTCA3S.Text = "15"
		End If
		TXTCA3S.SelectAll()
	End Sub

	Private Sub TXTCA3S_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TXTCA3S.KeyPress
		If e.KeyChar = ControlChars.Cr Then
			Me.ProcessTabKey(True)
		End If
	End Sub

	''' <summary>
	''' Keeps ILB in step with the list selection for CMDDEL and loads row ILB + 1 into the boxes.
	''' </summary>
	Private Sub LBGOLPES_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBGOLPES.SelectedIndexChanged
		ILB = LBGOLPES.SelectedIndex
		I = ILB + 1
		TXTPROFS.Text = GOLPES(I, 1)
		TXTGO1S.Text = GOLPES(I, 2)
		TXTCA1S.Text = GOLPES(I, 3)
		TXTGO2S.Text = GOLPES(I, 4)
		TXTCA2S.Text = GOLPES(I, 5)
		TXTGO3S.Text = GOLPES(I, 6)
		TXTCA3S.Text = GOLPES(I, 7)
	End Sub

	Private Sub SONDAGEM_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		XDRV = ZwSoft.ZwCAD.ApplicationServices.Application.GetSystemVariable("USERS1") 'Drive de gravação
		' USERS2 and USERS4 give XARQREF and XARQDAT; USERS1 and USERS3 go to XDRV and XDRVT.
		XARQREF = ZwSoft.ZwCAD.ApplicationServices.Application.GetSystemVariable("USERS2")

		XDRVT = ZwSoft.ZwCAD.ApplicationServices.Application.GetSystemVariable("USERS3")
		XARQDAT = ZwSoft.ZwCAD.ApplicationServices.Application.GetSystemVariable("USERS4")

		Frame1.Visible = True
		Frame2.Visible = False
		Frame3.Visible = False

		CMDFR1.Enabled = False
		CMDFR2.Enabled = True
		CMDFR3.Enabled = True

		Frame1.Left = VB6.TwipsToPixelsX(10)
		Frame2.Left = VB6.TwipsToPixelsX(10)
		Frame3.Left = VB6.TwipsToPixelsX(10)

		' Start with an empty table and no selection.
		NG = 0
		ILB = -1

		NM = 0
		ILBM = -1

		' Index 0 is the NENHUM entry; LMC and LMN share indices, and the combo boxes are filled
		' from LMC in order.
		LMC(0) = "NENHUM" : LMN(0) = "NENHUM"
		LMC(1) = "ATERRO" : LMN(1) = "ATERRO"
		LMC(2) = "ARGILA" : LMN(2) = "ARGILA"
		LMC(3) = "AREIA1" : LMN(3) = "AREIA1"
		LMC(4) = "AREIA2" : LMN(4) = "AREIA2"
		LMC(5) = "SILTE" : LMN(5) = "SILTE1"
		LMC(6) = "ORGANICO" : LMN(6) = "ORGANI"
		LMC(7) = "CONCRETO" : LMN(7) = "CONCRE"
		LMC(8) = "RESIDUAL" : LMN(8) = "RESIDU"
		LMC(9) = "FRAGMENTOS" : LMN(9) = "FRAGME"
		LMC(10) = "PEDREGULHOS" : LMN(10) = "PEDREG"

		ComboBox1.Items.AddRange(LMC)
		ComboBox2.Items.AddRange(LMC)
		ComboBox3.Items.AddRange(LMC)
		ComboBox4.Items.AddRange(LMC)

		ComboBox0.DataSource = TIPOREL
		ComboBox0.SelectedIndex = 0

		LERARQDAT()

		' The caption and title use XARQTXT and XNOME as they stand after LERARQDAT().
		FRMSONDAGEM.Text = XARQTXT
		Me.Text = XNOME & " * BOLETIM DE SONDAGEM"

		' For this one name FLAGGEO is set and three text fields replace the single TXTTEXTO; for
		' any other name only TXTTEXTO is shown.
		If XNOME = "BELSANEX" Then
			FLAGGEO = True
			TXTTEXTO.Visible = False
			TXTTEXTO.Enabled = False

			TXTTEXTO1.Visible = True
			TXTTEXTO1.Enabled = True
			TXTTEXTO2.Visible = True
			TXTTEXTO2.Enabled = True
			TXTTEXTO3.Visible = True
			TXTTEXTO3.Enabled = True

		Else
			FLAGGEO = False
			TXTTEXTO.Visible = True
			TXTTEXTO.Enabled = True
			TXTTEXTO1.Visible = False
			TXTTEXTO1.Enabled = False

			TXTTEXTO2.Visible = False
			TXTTEXTO2.Enabled = False
			TXTTEXTO3.Visible = False
			TXTTEXTO3.Enabled = False
		End If

		' Reset after setup; only CMDOK and CMDDEL set it again in this form.
		FLAGSALVAR = False

	End Sub

	Private Sub CMDFR1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDFR1.Click
		'Golpes
		Frame1.Visible = True
		Frame2.Visible = False
		Frame3.Visible = False

		CMDFR1.Enabled = False
		CMDFR2.Enabled = True
		CMDFR3.Enabled = True
	End Sub

	Private Sub CMDFR2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDFR2.Click
		'Outros dados
		Frame1.Visible = False
		Frame2.Visible = True
		Frame3.Visible = False

		CMDFR1.Enabled = True
		CMDFR2.Enabled = False
		CMDFR3.Enabled = True
	End Sub

	Private Sub CMDFR3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDFR3.Click
		'Sondagens
		Frame1.Visible = False
		Frame2.Visible = False
		Frame3.Visible = True

		CMDFR1.Enabled = True
		CMDFR2.Enabled = True
		CMDFR3.Enabled = False
	End Sub
End Class
