' Loads and saves a survey text file: a fixed 20-line header of labelled fields, then a count with
' fixed-column rows of blow counts, then a count with two-line layer entries. Opening fills the
' form's text boxes, the shared GOLPES and MATERIAL arrays and the counts NG and NM. Saving writes
' the same controls and arrays back in the exact column layout the reader slices with Mid, so a
' column moved on one side must be moved on the other. Both handlers share the path XARQTXT and
' the unsaved-changes flag FLAGSALVAR. Opening offers a save while the flag is set, and each
' handler clears it on success.
Imports ZwSoft.ZwCAD.ApplicationServices.Application
Imports ZwSoft.ZwCAD.DatabaseServices
Imports ZwSoft.ZwCAD.EditorInput
Imports ZwSoft.ZwCAD.Geometry
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6


Partial Class FormSONDAGEM

    Inherits System.Windows.Forms.Form
#Region "VARIAVEIS"
    ' Header lines of the survey file (1 to 20) and their labels.
    Dim LINHA(20) As String
    Dim LI(20) As String
    ' One line of blow counts or of a layer, as read from the file.
    Dim GOLPESX As String
    Dim MATERIALX As String
    ' Scratch copy of MATERIAL for rebuilding, columns 1 to 16.
    Dim MATERIALV(101, 16) As String
    ' Index and layer name chosen in ComboBox1 to ComboBox4.
    Dim ILM1, ILM2, ILM3, ILM4 As Short
    Dim TXTHT1, TXTHT2, TXTHT3, TXTHT4 As String
#End Region
#Region "BOTÕES COMANDOS DE ARQUIVOS"

    Private Sub CMDABRIRDADOS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDABRIRDADOS.Click

        ' Unsaved edits would be overwritten by the load, so the save runs first, against the file
        ' still named in XARQTXT, or asks for a name if there is none.
        If FLAGSALVAR = True Then
            If MsgBox("Deseja SALVAR ?", vbQuestion + vbYesNo, "Aviso") = vbYes Then CMDSALVARDADOS_Click(CMDSALVARDADOS, New System.EventArgs())
        End If


        OpenFileDialog1.CheckFileExists = True
        OpenFileDialog1.ReadOnlyChecked = True
        OpenFileDialog1.Title = "Selecione Arquivo de Sondagem..."
        ' The dialog starts on the current survey file.
        OpenFileDialog1.FileName = XARQTXT
        OpenFileDialog1.DefaultExt = "txt"
        OpenFileDialog1.Filter = "Arquivo de Sondagem (*.txt) |*.txt"
        ' A cancelled dialog keeps the name it was given, so it is emptied: no file chosen, and
        ' the current survey file stays.
        If OpenFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then OpenFileDialog1.FileName = ""
        If OpenFileDialog1.FileName <> "" Then
            XARQTXT = OpenFileDialog1.FileName
            FRMSONDAGEM.Text = XARQTXT
            Me.Text = XNOME & " * BOLETIM DE SONDAGEM"
            FileOpen(1, XARQTXT, OpenMode.Input)
            ' A short or damaged file fails a read. Finally still closes file number 1, which the
            ' data file uses too, so later opens are not refused.
            Try

                LINHA(1) = LineInput(1)
                LINHA(2) = LineInput(1)
                LINHA(3) = LineInput(1)
                LINHA(4) = LineInput(1)
                LINHA(5) = LineInput(1)
                LINHA(6) = LineInput(1)
                LINHA(7) = LineInput(1)
                LINHA(8) = LineInput(1)
                LINHA(9) = LineInput(1)
                LINHA(10) = LineInput(1)
                LINHA(11) = LineInput(1)
                LINHA(12) = LineInput(1)
                LINHA(13) = LineInput(1)
                LINHA(14) = LineInput(1)
                LINHA(15) = LineInput(1)
                LINHA(16) = LineInput(1)
                LINHA(17) = LineInput(1)
                LINHA(18) = LineInput(1)
                LINHA(19) = LineInput(1)
                LINHA(20) = LineInput(1)

                ' Each label written by the save is 24 characters, so every value starts at column
                ' 25.
                TXTREFE.Text = Trim(Mid(LINHA(1), 25))
                TXTCLIE.Text = Trim(Mid(LINHA(2), 25))
                TXTENDR.Text = Trim(Mid(LINHA(3), 25))
                TXTBCES.Text = Trim(Mid(LINHA(4), 25))
                ComboBox0.Text = Trim(Mid(LINHA(5), 25))
                TXTNFUR.Text = Trim(Mid(LINHA(6), 25))
                ' The start and end dates sit at columns 25-34 and 36-45, with the separator
                ' written by the save at column 35.
                TXTDIMA.Text = Trim(Mid(LINHA(7), 25, 10))
                TXTDTMA.Text = Trim(Mid(LINHA(7), 36, 10))
                TXTCOT1.Text = Trim(Mid(LINHA(8), 25))
                TXTENGE.Text = Trim(Mid(LINHA(9), 25))
                TXTNAIN.Text = Trim(Mid(LINHA(10), 25, 10))
                TXTNAINDH.Text = Trim(Mid(LINHA(10), 35, 20))
                TXTNAFI.Text = Trim(Mid(LINHA(11), 25, 10))
                TXTNAFIDH.Text = Trim(Mid(LINHA(11), 35, 20))
                TXTDENU.Text = Trim(Mid(LINHA(12), 25))
                TXTDEST.Text = Trim(Mid(LINHA(13), 25))

                TXTELC1.Text = Trim(Mid(LINHA(14), 25, 5))
                TXTELC2.Text = Trim(Mid(LINHA(14), 30, 5))
                TXTELC3.Text = Trim(Mid(LINHA(14), 35, 5))
                TXTDATAFS.Text = Trim(Mid(LINHA(15), 25, 10))

                TXTHOFS1.Text = Trim(Mid(LINHA(16), 25, 5))
                TXTNAFS1.Text = Trim(Mid(LINHA(16), 30, 5))

                TXTHOFS2.Text = Trim(Mid(LINHA(17), 25, 5))
                TXTNAFS2.Text = Trim(Mid(LINHA(17), 30, 5))

                TXTHOFS3.Text = Trim(Mid(LINHA(18), 25, 5))
                TXTNAFS3.Text = Trim(Mid(LINHA(18), 30, 5))

                TXTHOFS4.Text = Trim(Mid(LINHA(19), 25, 5))
                TXTNAFS4.Text = Trim(Mid(LINHA(19), 30, 5))

                TXTCOMEN.Text = Trim(Mid(LINHA(20), 25))


                ' The count line is read with Val, so a non-numeric line gives 0 and the loop
                ' reads no rows.
                TXT = LineInput(1)
                NG = Val(TXT)
                For I = 1 To NG
                    ' Fields are kept untrimmed. For the row "1.00     3/15    4/15    5/15",
                    ' columns 9-10 give " 3" and 12-13 give "15". A line too short for a field
                    ' yields an empty string.
                    GOLPESX = LineInput(1)
                    GOLPES(I, 1) = Mid(GOLPESX, 1, 5)
                    GOLPES(I, 2) = Mid(GOLPESX, 9, 2)
                    GOLPES(I, 3) = Mid(GOLPESX, 12, 2)
                    GOLPES(I, 4) = Mid(GOLPESX, 17, 2)
                    GOLPES(I, 5) = Mid(GOLPESX, 20, 2)
                    GOLPES(I, 6) = Mid(GOLPESX, 25, 2)
                    GOLPES(I, 7) = Mid(GOLPESX, 28, 2)
                Next I
                LBGOLPES.Items.Clear()
                For I = 1 To NG
                    LBGOLPES.Items.Add(GOLPES(I, 1) & "    " & GOLPES(I, 2) & "    " & GOLPES(I, 3) & "       " & GOLPES(I, 4) & "    " & GOLPES(I, 5) & "        " & GOLPES(I, 6) & "    " & GOLPES(I, 7))
                Next I
                ' With -1 the list box has no row selected after the reload.
                ILB = -1
                LBGOLPES.SelectedIndex = ILB

                TXT = LineInput(1)
                NM = Val(TXT)
                ' The order must match the save: each layer's fixed-column line, then its
                ' description line.
                For I = 1 To NM

                    MATERIALX = LineInput(1)
                    MATERIAL(I, 7) = LineInput(1)

                    MATERIAL(I, 1) = Mid(MATERIALX, 1, 5)
                    MATERIAL(I, 2) = Mid(MATERIALX, 9, 5)
                    MATERIAL(I, 3) = Mid(MATERIALX, 17, 6)
                    MATERIAL(I, 4) = Mid(MATERIALX, 25, 6)
                    MATERIAL(I, 5) = Mid(MATERIALX, 33, 6)
                    MATERIAL(I, 6) = Mid(MATERIALX, 41, 6)

                    ' Columns 13 to 16 are not stored in the file; they are derived from columns 3
                    ' to 6 on every open.
                    MATERIAL(I, 13) = SUBMATERIAL(MATERIAL(I, 3))
                    MATERIAL(I, 14) = SUBMATERIAL(MATERIAL(I, 4))
                    MATERIAL(I, 15) = SUBMATERIAL(MATERIAL(I, 5))
                    MATERIAL(I, 16) = SUBMATERIAL(MATERIAL(I, 6))

                Next I

                SUBLBMATERIAL()
            Finally
                FileClose(1)
            End Try
            ' This runs only after file 1 is closed. The flag is cleared last, so the freshly
            ' loaded data counts as saved.
            CMDFR1_Click(CMDFR1, New System.EventArgs())
            FLAGSALVAR = False
        Else
            MsgBox("Nenhum arquivo foi escolhido ou o procedimento foi cancelado pelo usuário.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Arquivo não definido")
        End If

    End Sub
    Private Sub CMDSALVARDADOS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDSALVARDADOS.Click

        ' The three values go into the CAD user system variables on every click, even when the
        ' name dialog is then cancelled.
        SetSystemVariable("USERS2", XARQREF)
        SetSystemVariable("USERS4", XARQDAT)
        SetSystemVariable("USERI5", XTIPO)

        ' A name is asked for only while no file is set, suggested as reference-hole. After that,
        ' each save overwrites the same file. A cancel empties XARQTXT and ends in the message
        ' below.
        If XARQTXT = "" Then
            SaveFileDialog1.Title = "Selecione Arquivo de Sondagem..."
            SaveFileDialog1.Filter = "Arquivo de Sondagem (*.txt) |*.txt"
            XARQTXT = TXTREFE.Text & "-" & TXTNFUR.Text
            SaveFileDialog1.FileName = XARQTXT
            If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then SaveFileDialog1.FileName = ""
            XARQTXT = SaveFileDialog1.FileName
        End If

        If XARQTXT <> "" Then

            FRMSONDAGEM.Text = XARQTXT
            Me.Text = XNOME & " * BOLETIM DE SONDAGEM"
            ' File number 2 keeps this apart from number 1, used for reading. Output mode replaces
            ' any existing content.
            FileOpen(2, XARQTXT, OpenMode.Output)
            ' Each label is exactly 24 characters, so the value begins at column 25, where the
            ' reader's Mid starts.
            LI(1) = "RELATÓRIO............ = "
            LI(2) = "CLIENTE ............. = "
            LI(3) = "ENDERECO DA OBRA .... = "
            LI(4) = "BAIRRO/CIDADE/ESTADO  = "
            LI(5) = "MODELO DE RELATORIO....."
            LI(6) = "NUMERO DO FURO ...... = "
            LI(7) = "DATA ................ = "
            LI(8) = "COTA ................ = "
            LI(9) = "REVESTIMENTO ........ = "
            LI(10) = "NIVEL DE AGUA INICIAL = "
            LI(11) = "NIVEL DE AGUA FINAL   = "
            LI(12) = "NUMERO DO DESENHO ... = "
            LI(13) = "DESENHISTA .......... = "
            LI(14) = "ENSAIO DE LAVAGEM.123 = "
            LI(15) = "DATA NA FIM SONDAGEM. = "
            LI(16) = "HORA - NA 1.......... = "
            LI(17) = "HORA - NA 2.......... = "
            LI(18) = "HORA - NA 3.......... = "
            LI(19) = "HORA - NA 4.......... = "
            LI(20) = "COMENTARIOS.......... = "

            LINHA(1) = LI(1) & TXTREFE.Text
            LINHA(2) = LI(2) & TXTCLIE.Text
            LINHA(3) = LI(3) & TXTENDR.Text
            LINHA(4) = LI(4) & TXTBCES.Text
            LINHA(5) = LI(5) & ComboBox0.Text
            LINHA(6) = LI(6) & TXTNFUR.Text
            ' The reader expects the start date in exactly 10 characters, so that "-" lands at
            ' column 35 and the end date at 36.
            LINHA(7) = LI(7) & TXTDIMA.Text & "-" & TXTDTMA.Text
            LINHA(8) = LI(8) & TXTCOT1.Text
            LINHA(9) = LI(9) & TXTENGE.Text

            ' With "!" the text fills left to right and is padded on the right to 10 characters.
            ' The date and hour then start at column 35, where the reader takes 20 characters.
            LINHA(10) = LI(10) & VB6.Format(TXTNAIN.Text, "!@@@@@@@@@@")
            LINHA(10) = LINHA(10) & VB6.Format(TXTNAINDH.Text, "!@@@@@@@@@@@@@@@@@@@@")
            LINHA(11) = LI(11) & VB6.Format(TXTNAFI.Text, "!@@@@@@@@@@")
            LINHA(11) = LINHA(11) & VB6.Format(TXTNAFIDH.Text, "!@@@@@@@@@@@@@@@@@@@@")

            LINHA(12) = LI(12) & TXTDENU.Text
            LINHA(13) = LI(13) & TXTDEST.Text

            ' Without "!" each value is right-aligned in 5 columns, at 25, 30 and 35. The reader
            ' trims the padding away.
            LINHA(14) = LI(14) & VB6.Format(TXTELC1.Text, "@@@@@") & VB6.Format(TXTELC2.Text, "@@@@@") & VB6.Format(TXTELC3.Text, "@@@@@")
            LINHA(15) = LI(15) & TXTDATAFS.Text
            LINHA(16) = LI(16) & VB6.Format(TXTHOFS1.Text, "@@@@@") & VB6.Format(TXTNAFS1.Text, "@@@@@")
            LINHA(17) = LI(17) & VB6.Format(TXTHOFS2.Text, "@@@@@") & VB6.Format(TXTNAFS2.Text, "@@@@@")
            LINHA(18) = LI(18) & VB6.Format(TXTHOFS3.Text, "@@@@@") & VB6.Format(TXTNAFS3.Text, "@@@@@")
            LINHA(19) = LI(19) & VB6.Format(TXTHOFS4.Text, "@@@@@") & VB6.Format(TXTNAFS4.Text, "@@@@@")

            LINHA(20) = LI(20) & TXTCOMEN.Text

            PrintLine(2, LINHA(1))
            PrintLine(2, LINHA(2))
            PrintLine(2, LINHA(3))
            PrintLine(2, LINHA(4))
            PrintLine(2, LINHA(5))
            PrintLine(2, LINHA(6))
            PrintLine(2, LINHA(7))
            PrintLine(2, LINHA(8))
            PrintLine(2, LINHA(9))
            PrintLine(2, LINHA(10))
            PrintLine(2, LINHA(11))
            PrintLine(2, LINHA(12))
            PrintLine(2, LINHA(13))
            PrintLine(2, LINHA(14))
            PrintLine(2, LINHA(15))
            PrintLine(2, LINHA(16))
            PrintLine(2, LINHA(17))
            PrintLine(2, LINHA(18))
            PrintLine(2, LINHA(19))
            PrintLine(2, LINHA(20))
            ' The reader recovers this count with Val.
            PrintLine(2, NG)

            Dim A1, A2, A3, A4, A5, A6, A7

            ' Columns per row: 1-5 depth plus three spaces; 9-10 blows, "/" at 11, 12-13
            ' penetration; then the second pair at 17-21 and the third at 25-29. Blows 3/15, 4/15,
            ' 5/15 at "1.00 " give "1.00     3/15    4/15    5/15".
            For I = 1 To NG
                A1 = GOLPES(I, 1) & "   "
                A2 = VB6.Format(GOLPES(I, 2), "@@") & "/"
                A3 = GOLPES(I, 3) & "   "

                ' Empty second or third pairs are left out, and the reader then gets them back as
                ' empty strings, or as blanks where a third pair follows.
                If GOLPES(I, 4) <> "" And GOLPES(I, 5) <> "" Then
                    A4 = VB6.Format(GOLPES(I, 4), "@@") & "/"
                    A5 = GOLPES(I, 5) & "   "
                Else
                    A4 = ""
                    A5 = ""
                End If

                If GOLPES(I, 6) <> "" And GOLPES(I, 7) <> "" Then
                    A6 = VB6.Format(GOLPES(I, 6), "@@") & "/"
                    A7 = GOLPES(I, 7)
                    ' A left-out second pair still takes its 8 columns, so the third stays at 25.
                    If A4 = "" Then A4 = Space(8)
                Else
                    A6 = ""
                    A7 = ""
                End If

                PrintLine(2, A1 & A2 & A3 & A4 & A5 & A6 & A7)
            Next I

            ' The count is right-aligned in 5 columns ahead of the tag. For 3 layers the line is "
            ' 3[CAMADAS]", and the reader's Val stops at "[" and returns 3.
            TXT = VB6.Format(NM, "@@@@@") & "[CAMADAS]"
            PrintLine(2, TXT)
            For I = 1 To NM
                ' Layout: 1-5 and 9-13 for the first two fields, then four 6-character fields at
                ' 17, 25, 33 and 41, each separated by spaces to match the reader's Mid positions.
                A1 = MATERIAL(I, 1) & "   "
                A2 = MATERIAL(I, 2) & "   "
                A3 = MATERIAL(I, 3) & "  "
                A4 = MATERIAL(I, 4) & "  "
                A5 = MATERIAL(I, 5) & "  "
                A6 = MATERIAL(I, 6)
                A7 = MATERIAL(I, 7)
                ' Columns 13 to 16 are not written; the reader derives them again. The description
                ' follows on a line of its own.
                PrintLine(2, A1 & A2 & A3 & A4 & A5 & A6)
                PrintLine(2, A7)
            Next I
            FileClose(2)
            MsgBox("ARQUIVO " & XARQTXT & " SALVO COM SUCESSO!")

            ' The extra step runs only for the hole numbered exactly "SP-01".
            If TXTNFUR.Text = "SP-01" Then SUBGRAVAREF()

            FLAGSALVAR = False
        Else
            MsgBox("Nenhum arquivo foi escolhido ou o procedimento foi cancelado pelo usuário.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Arquivo não definido")
        End If

    End Sub

#End Region

End Class
