' Handles the events of a data-entry form whose fields mark unsaved changes and are normalized
' when left, and whose layer editor keeps the shared MATERIAL table sorted by top depth. Every
' non-empty text change sets FLAGSALVAR, and numeric fields are rewritten with VB6.Format followed
' by a comma-to-period pass. The four combo boxes keep their selected indexes in ILM1 to ILM4.
' CMDOKM_Click reads those indexes with the depth and text fields to update or insert a row,
' CMDDELM_Click removes the row at ILBM, and LBMATERIAL_SelectedIndexChanged loads a row back into
' the editor. Table rows are one-based and list indexes zero-based, so row ILBM + 1 matches list
' item ILBM, and the counters I, J, K and the buffer TXT are shared rather than local, so each
' handler sets them before use.
Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class FormSONDAGEM
    Inherits System.Windows.Forms.Form

#Region "Código gerado pelo Windows Form Designer "
	Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
	Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
	Public WithEvents TXTDTMA As System.Windows.Forms.TextBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents ComboBox0 As System.Windows.Forms.ComboBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents CMDVIDEO As System.Windows.Forms.Button
#End Region

    Private Sub TXTCLIE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTCLIE.TextChanged
        ' Only non-empty text marks the form as changed; clearing a field does not set FLAGSALVAR,
        ' and none of these handlers resets it.
        If TXTCLIE.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTREFE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTREFE.TextChanged
        If TXTREFE.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTNFUR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTNFUR.TextChanged
        If TXTNFUR.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTNFUR_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTNFUR.Validating
        ' SUBLERREF is called only when TXTNFUR holds something other than SP-01 and TXTENDR is
        ' still empty, so leaving the field after TXTENDR has text does not call it.
        If TXTNFUR.Text <> "" AndAlso TXTENDR.Text = "" And TXTNFUR.Text <> "SP-01" Then SUBLERREF()
    End Sub

    Private Sub TXTENDR_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTENDR.TextChanged
        If TXTENDR.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTBCES_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTBCES.TextChanged
        If TXTBCES.Text <> "" Then FLAGSALVAR = True
    End Sub

    Private Sub TXTCOT1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTCOT1.TextChanged
        If TXTCOT1.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTCOT1_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTCOT1.Validating
        If TXTCOT1.Text <> "" Then
            ' Val reads a period as the decimal separator and stops at a comma, so 12.5 stays
            ' 12.5; Format then writes two decimals with the system separator, for example 12,50
            ' under a comma locale.
            TXTCOT1.Text = VB6.Format(Val(TXTCOT1.Text), "0.00")
            TXT = ""
            ' Copies the first five characters and turns any comma into a period, so 12,50 becomes
            ' 12.50 and Val reads it in full on the next exit; longer results keep only five
            ' characters, so 123,45 becomes 123.4.
            For I = 1 To 5
                If Mid(TXTCOT1.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTCOT1.Text, I, 1)
                End If
            Next
            TXTCOT1.Text = TXT
        End If
    End Sub

    Private Sub TXTENGE_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTENGE.TextChanged
        If TXTENGE.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTENGE_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTENGE.Validating
        If TXTENGE.Text <> "" Then
            ' Same two-decimal normalization as TXTCOT1, with the same five-character limit.
            TXTENGE.Text = VB6.Format(Val(TXTENGE.Text), "0.00")
            TXT = ""
            For I = 1 To 5
                If Mid(TXTENGE.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTENGE.Text, I, 1)
                End If
            Next
            TXTENGE.Text = TXT
        End If
    End Sub
    Private Sub TXTDIMA_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTDIMA.TextChanged
        If TXTDIMA.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTNAIN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTNAIN.TextChanged
        If TXTNAIN.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTNAIN_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTNAIN.Validating
        If TXTNAIN.Text <> "" Then
            ' Upper-casing first lets seco or nfe typed in any case match the two words kept as
            ' text; anything else is treated as a number, so 2,5 becomes 2.00 because Val stops at
            ' the comma.
            TXTNAIN.Text = StrConv(TXTNAIN.Text, vbUpperCase)
            If TXTNAIN.Text <> "SECO" And TXTNAIN.Text <> "NFE" Then
                TXTNAIN.Text = VB6.Format(Val(TXTNAIN.Text), "0.00")
                TXT = ""
                For I = 1 To 5
                    If Mid(TXTNAIN.Text, I, 1) = "," Then
                        TXT = TXT & "."
                    Else
                        TXT = TXT & Mid(TXTNAIN.Text, I, 1)
                    End If
                Next
                TXTNAIN.Text = TXT
            End If
        End If
    End Sub

    Private Sub TXTNAINDH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTNAINDH.TextChanged
        If TXTNAINDH.Text <> "" Then FLAGSALVAR = True
    End Sub

    Private Sub TXTNAFI_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTNAFI.TextChanged
        If TXTNAFI.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTNAFI_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTNAFI.Validating
        If TXTNAFI.Text <> "" Then
            ' Same rule as TXTNAIN: SECO and NFE stay as words, and every other entry becomes a
            ' two-decimal number.
            TXTNAFI.Text = StrConv(TXTNAFI.Text, vbUpperCase)
            If TXTNAFI.Text <> "SECO" And TXTNAFI.Text <> "NFE" Then
                TXTNAFI.Text = VB6.Format(Val(TXTNAFI.Text), "0.00")
                TXT = ""
                For I = 1 To 5
                    If Mid(TXTNAFI.Text, I, 1) = "," Then
                        TXT = TXT & "."
                    Else
                        TXT = TXT & Mid(TXTNAFI.Text, I, 1)
                    End If
                Next
                TXTNAFI.Text = TXT
            End If
        End If
    End Sub

    Private Sub TXTNAFIDH_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTNAFIDH.TextChanged
        If TXTNAFIDH.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTDENU_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTDENU.TextChanged
        If TXTDENU.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTDENU_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTDENU.Validating
        ' Pads whole numbers to two digits, so 5 becomes 05; the text goes to Format directly,
        ' without Val.
        If TXTDENU.Text <> "" Then TXTDENU.Text = VB6.Format(TXTDENU.Text, "00")
    End Sub
    Private Sub TXTDEST_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTDEST.TextChanged
        If TXTDEST.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTELC1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTELC1.TextChanged
        If TXTELC1.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTELC2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTELC2.TextChanged
        If TXTELC2.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTELC3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTELC3.TextChanged
        If TXTELC3.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub TXTREFE_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTREFE.Validating
        ' Runs even when the field is empty: Val of empty text is 0, so a blank field becomes
        ' 0000, and 12 becomes 0012.
        TXTREFE.Text = VB6.Format(Val(TXTREFE.Text), "0000")
    End Sub
    Private Sub TXTCOMEN_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TXTCOMEN.TextChanged
        If TXTCOMEN.Text <> "" Then FLAGSALVAR = True
    End Sub
    Private Sub CMDOKM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDOKM.Click
        ' FLAGINS starts true and is cleared when the top depth already exists or is empty; a new
        ' row is inserted only if it is still true.
        FLAGINS = True
        'VERIFICA SE JÁ EXISTE PROFUNDIDADE NA MATRIZ, AÍ MODIFICA ESTA............
        If NM > 0 Then
            For I = 1 To NM
                ' Matches by exact text, which works because both the field and the stored depths
                ' are in the 00.00 form produced by the depth handlers.
                If TXTPROF1S.Text = MATERIAL(I, 1) Then
                    FLAGINS = False
                    MATERIAL(I, 1) = TXTPROF1S.Text
                    MATERIAL(I, 2) = TXTPROF2S.Text
                    ' Columns 3 to 6 store the LMN entries and columns 13 to 16 the LMC entries
                    ' for the indexes ILM1 to ILM4 kept by the combo handlers; columns 10 to 12
                    ' are not written here.
                    MATERIAL(I, 3) = LMN(ILM1)     'Material
                    MATERIAL(I, 4) = LMN(ILM2)
                    MATERIAL(I, 5) = LMN(ILM3)
                    MATERIAL(I, 6) = LMN(ILM4)
                    MATERIAL(I, 13) = LMC(ILM1)     'Material - cor
                    MATERIAL(I, 14) = LMC(ILM2)
                    MATERIAL(I, 15) = LMC(ILM3)
                    MATERIAL(I, 16) = LMC(ILM4)
                    ' With FLAGGEO set, the three text fields go to columns 7 to 9; otherwise only
                    ' column 7 is written, and columns 8 and 9 keep their previous contents.
                    If FLAGGEO Then
                        MATERIAL(I, 7) = TXTTEXTO1.Text        'TEXTOMATERIAL                Para Texto1
                        MATERIAL(I, 8) = TXTTEXTO2.Text        'TEXTOMATERIAL                Para Texto2
                        MATERIAL(I, 9) = TXTTEXTO3.Text        'TEXTOMATERIAL                Para Texto3
                    Else
                        MATERIAL(I, 7) = TXTTEXTO.Text        'TEXTOMATERIAL                Para Texto
                    End If
                    ' ILBM becomes the zero-based list position of the updated row, so that row is
                    ' selected again afterwards.
                    ILBM = I - 1
                End If
            Next
        End If

        ' An empty top depth never inserts, even when no existing row matched.
        If TXTPROF1S.Text = "" Then FLAGINS = False

        'fim da modificação....................................................

        If FLAGINS = True Then
            I = 1
            K = 1
            'ROTINA PARA INTRODUZIR OS DADOS NA MATRIZ maior
            'Faço uma matriz provisória para inserir os dados na posição menor.........................

            While Val(TXTPROF1S.Text) > Val(MATERIAL(I, 1)) And I <= NM
                For J = 1 To 16
                    MATERIALV(K, J) = MATERIAL(I, J)
                Next
                I = I + 1
                K = K + 1
            End While
            ' Example: with rows 01.00 and 03.00 and a new 02.00, row 1 is copied, the loop stops
            ' at I = 2, ILBM becomes 1 and the new layer goes to row 2.
            ILBM = K - 1
            MATERIALV(I, 1) = TXTPROF1S.Text
            MATERIALV(I, 2) = TXTPROF2S.Text
            MATERIALV(I, 3) = LMN(ILM1)     'Material
            MATERIALV(I, 4) = LMN(ILM2)
            MATERIALV(I, 5) = LMN(ILM3)
            MATERIALV(I, 6) = LMN(ILM4)
            MATERIALV(I, 13) = LMC(ILM1)     'Material - cor
            MATERIALV(I, 14) = LMC(ILM2)
            MATERIALV(I, 15) = LMC(ILM3)
            MATERIALV(I, 16) = LMC(ILM4)
            If FLAGGEO Then
                MATERIALV(I, 7) = TXTTEXTO1.Text        'TEXTOMATERIAL                Para Texto1
                MATERIALV(I, 8) = TXTTEXTO2.Text        'TEXTOMATERIAL                Para Texto2
                MATERIALV(I, 9) = TXTTEXTO3.Text        'TEXTOMATERIAL                Para Texto3
            Else
                MATERIALV(I, 7) = TXTTEXTO.Text        'TEXTOMATERIAL                Para Texto
            End If

            'ROTINA PARA TERMINAR DE INTRODUZIR perfil MATERIAL...............................................................
            'monto a matriz definitiva com os dados inseridos e os antigos..................................
            K = K + 1
            ' The remaining old rows are copied one slot further down: with layers at 01.00 and
            ' 03.00 and 02.00 entered, 03.00 moves from row 2 to row 3.
            While I <= NM
                For J = 1 To 16
                    MATERIALV(K, J) = MATERIAL(I, J)
                Next
                I = I + 1
                K = K + 1
            End While
            ' NM grows by one and all NM rows are copied back, so MATERIAL stays sorted by top
            ' depth; MATERIALV serves only as scratch space.
            NM = NM + 1
            For I = 1 To NM
                For J = 1 To 16
                    MATERIAL(I, J) = MATERIALV(I, J)
                Next
            Next
        End If

        ' SUBLBMATERIAL runs before the selection is set, so ILBM is applied to the list after the
        ' table change.
        SUBLBMATERIAL()

        ' Setting the selection can fire LBMATERIAL_SelectedIndexChanged, which loads that row
        ' into the editor; the lines below then clear the fields for the next entry.
        LBMATERIAL.SelectedIndex = ILBM
        TXTPROF1S.Focus()
        TXTPROF1S.Text = ""
        TXTPROF2S.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        TXTTEXTO1.Text = ""
        TXTTEXTO2.Text = ""
        TXTTEXTO3.Text = ""
        TXTTEXTO.Text = ""
        FLAGSALVAR = True
    End Sub
    Private Sub CMDDELM_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDDELM.Click
        ' The row removed is ILBM + 1, which LBMATERIAL_SelectedIndexChanged keeps in step with
        ' the list selection; all other rows are packed upward in MATERIALV.
        If LBMATERIAL.SelectedIndex > -1 Then
            K = 1
            For I = 1 To NM
                If ILBM <> I - 1 Then
                    For J = 1 To 16
                        MATERIALV(K, J) = MATERIAL(I, J)
                    Next
                    K = K + 1
                End If
            Next
            NM = NM - 1
            ' When the last row is removed, the selection moves to the new last row: with NM = 3
            ' and ILBM = 2, NM becomes 2 and ILBM becomes 1. Deleting the only row leaves ILBM at
            ' -1, which clears the list selection.
            If ILBM = NM Then ILBM = ILBM - 1
            For I = 1 To NM
                For J = 1 To 16
                    MATERIAL(I, J) = MATERIALV(I, J)
                Next
            Next
        End If
        ' Runs whether or not a row was deleted, and the editor fields are cleared either way.
        SUBLBMATERIAL()

        LBMATERIAL.SelectedIndex = ILBM
        TXTPROF1S.Focus()
        TXTPROF1S.Text = ""
        TXTPROF2S.Text = ""
        ComboBox1.Text = ""
        ComboBox2.Text = ""
        ComboBox3.Text = ""
        ComboBox4.Text = ""
        TXTTEXTO1.Text = ""
        TXTTEXTO2.Text = ""
        TXTTEXTO3.Text = ""
        TXTTEXTO.Text = ""
        FLAGSALVAR = True
    End Sub
    ''' <summary>
    ''' LostFocus and Validating apply the same formatting, and repeating it gives the same text,
    ''' since 01.50 reformats to 01.50.
    ''' </summary>
    Private Sub TXTPROF1S_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTPROF1S.LostFocus
        If TXTPROF1S.Text <> "" Then
            ' Depths use 00.00, so 1.5 becomes 01.50; five characters hold depths up to 99.99, and
            ' the loop below turns a locale comma into a period.
            TXTPROF1S.Text = VB6.Format(Val(TXTPROF1S.Text), "00.00")
            TXT = ""
            For I = 1 To 5
                If Mid(TXTPROF1S.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTPROF1S.Text, I, 1)
                End If
            Next
            TXTPROF1S.Text = TXT
        End If
    End Sub
    Private Sub TXTPROF1S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTPROF1S.Validating
        If TXTPROF1S.Text <> "" Then
            TXTPROF1S.Text = VB6.Format(Val(TXTPROF1S.Text), "00.00")
            TXT = ""
            For I = 1 To 5
                If Mid(TXTPROF1S.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTPROF1S.Text, I, 1)
                End If
            Next
            TXTPROF1S.Text = TXT
        End If
    End Sub
    Private Sub TXTPROF2S_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TXTPROF2S.LostFocus
        If TXTPROF2S.Text <> "" Then
            TXTPROF2S.Text = VB6.Format(Val(TXTPROF2S.Text), "00.00")
            TXT = ""
            For I = 1 To 5
                If Mid(TXTPROF2S.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTPROF2S.Text, I, 1)
                End If
            Next
            TXTPROF2S.Text = TXT
            ' Leaving the bottom depth selects the first item in ComboBox1 if none is chosen. This
            ' starts the chain in which each combo's Validating fills the next one.
            If ComboBox1.Text = "" Then ComboBox1.SelectedIndex = 0
            ' Equal top and bottom depths give a zero-thickness entry; in that case a default
            ' label goes into the text field that CMDOKM_Click stores, unless the user already
            ' typed one.
            If TXTPROF2S.Text = TXTPROF1S.Text Then
                If FLAGGEO Then
                    If TXTTEXTO1.Text = "" Then
                        TXTTEXTO1.Text = "LIMITE DA SONDAGEM"
                    End If
                Else
                    If TXTTEXTO.Text = "" Then
                        TXTTEXTO.Text = "LIMITE DA SONDAGEM"
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub TXTPROF2S_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles TXTPROF2S.Validating
        If TXTPROF2S.Text <> "" Then
            TXTPROF2S.Text = VB6.Format(Val(TXTPROF2S.Text), "00.00")
            TXT = ""
            For I = 1 To 5
                If Mid(TXTPROF2S.Text, I, 1) = "," Then
                    TXT = TXT & "."
                Else
                    TXT = TXT & Mid(TXTPROF2S.Text, I, 1)
                End If
            Next
            TXTPROF2S.Text = TXT
            ' Same defaults as in TXTPROF2S_LostFocus, so they apply whichever of the two events
            ' runs first.
            If ComboBox1.Text = "" Then ComboBox1.SelectedIndex = 0
            If TXTPROF2S.Text = TXTPROF1S.Text Then
                If FLAGGEO Then
                    If TXTTEXTO1.Text = "" Then
                        TXTTEXTO1.Text = "LIMITE DA SONDAGEM"
                    End If
                Else
                    If TXTTEXTO.Text = "" Then
                        TXTTEXTO.Text = "LIMITE DA SONDAGEM"
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub ComboBox0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox0.SelectedIndexChanged
        ' Replaces the shown text with the TIPOREL entry at the same index, so the displayed text
        ' can differ from the list item.
        ComboBox0.Text = TIPOREL(ComboBox0.SelectedIndex)
    End Sub

    Private Sub ComboBox1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox1.TextChanged
        ' ILM1 is the combo's selected index and picks the LMN entry; typed text that matches no
        ' item gives -1, which leaves TXTHT1 unchanged.
        ILM1 = ComboBox1.SelectedIndex
        If ILM1 > -1 Then TXTHT1 = LMN(ILM1)
    End Sub
    Private Sub COMBOBOX1_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ComboBox1.Validating
        ' When ComboBox2 is empty, leaving ComboBox1 sets it to its first item; ComboBox2 and
        ' ComboBox3 do the same for the next combo, so tabbing through fills all four.
        If ComboBox2.Text = "" Then ComboBox2.SelectedIndex = 0
    End Sub
    Private Sub ComboBox2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox2.TextChanged
        ILM2 = ComboBox2.SelectedIndex
        If ILM2 > -1 Then TXTHT2 = LMN(ILM2)
    End Sub
    Private Sub COMBOBOX2_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ComboBox2.Validating
        If ComboBox3.Text = "" Then ComboBox3.SelectedIndex = 0
    End Sub
    Private Sub ComboBox3_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox3.TextChanged
        ILM3 = ComboBox3.SelectedIndex
        If ILM3 > -1 Then TXTHT3 = LMN(ILM3)
    End Sub
    Private Sub COMBOBOX3_Exit(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles ComboBox3.Validating
        If ComboBox4.Text = "" Then ComboBox4.SelectedIndex = 0
    End Sub
    Private Sub ComboBox4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ComboBox4.TextChanged
        ILM4 = ComboBox4.SelectedIndex
        If ILM4 > -1 Then TXTHT4 = LMN(ILM4)
    End Sub
    Private Sub LBMATERIAL_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles LBMATERIAL.SelectedIndexChanged
        ' List item ILBM maps to MATERIAL row ILBM + 1 because the table is one-based.
        ILBM = LBMATERIAL.SelectedIndex
        'Dfaço a varredura par achar o material... para I + 1
        I = ILBM + 1
        TXTPROF1S.Text = MATERIAL(I, 1)
        TXTPROF2S.Text = MATERIAL(I, 2)
        ' The combos show the LMC values from columns 13 to 16. Setting their text fires the
        ' TextChanged handlers, which set ILM1 to ILM4 from each combo's own index.
        ComboBox1.Text = MATERIAL(I, 13)               'Material - cor
        ComboBox2.Text = MATERIAL(I, 14)
        ComboBox3.Text = MATERIAL(I, 15)
        ComboBox4.Text = MATERIAL(I, 16)
        ' The indexes are then overwritten from the stored LMN names through SUBIMATERIAL, so the
        ' stored material wins over whatever the text change produced; CMDOKM_Click uses these
        ' indexes when the row is saved again.
        ILM1 = SUBIMATERIAL(MATERIAL(I, 3))        'Material
        ILM2 = SUBIMATERIAL(MATERIAL(I, 4))
        ILM3 = SUBIMATERIAL(MATERIAL(I, 5))
        ILM4 = SUBIMATERIAL(MATERIAL(I, 6))
        ' FLAGGEO decides whether columns 7 to 9 or only column 7 are loaded, matching how
        ' CMDOKM_Click stored them.
        If FLAGGEO Then
            TXTTEXTO1.Text = MATERIAL(I, 7)        'TEXTOMATERIAL                Para Texto
            TXTTEXTO2.Text = MATERIAL(I, 8)        'TEXTOMATERIAL                Para Texto2
            TXTTEXTO3.Text = MATERIAL(I, 9)        'TEXTOMATERIAL                Para Texto3
        Else
            TXTTEXTO.Text = MATERIAL(I, 7)        'TEXTOMATERIAL                Para Texto
        End If
    End Sub
End Class
