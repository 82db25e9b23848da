' Handles the form's exit buttons, field validation, the handoff file and the reference file. The
' draw, video and exit buttons each store a code in XTIPO (1, 8 or 9), write it with GRAVARARQDAT
' and close the form. XARQDAT holds two lines: XNOME, then the code digit followed by XARQTXT;
' LERARQDAT reads that same layout back. Drawing goes ahead only after VERIFICADADOS sets
' XFLAGVERIFICA and, while FLAGSALVAR is set, after a save is accepted. XARQREF holds four-line
' records (report number, client, address, district/city/state), which SUBLERREF copies into the
' form and SUBGRAVAREF updates or appends.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class FormSONDAGEM
    Inherits System.Windows.Forms.Form

    Public WithEvents TXTCLIE As System.Windows.Forms.TextBox
    Public WithEvents TXTREFE As System.Windows.Forms.TextBox
    Public WithEvents TXTENDR As System.Windows.Forms.TextBox
    Public WithEvents TXTNFUR As System.Windows.Forms.TextBox
    Public WithEvents TXTDIMA As System.Windows.Forms.TextBox
    Public WithEvents TXTCOT1 As System.Windows.Forms.TextBox
    Public WithEvents TXTENGE As System.Windows.Forms.TextBox
    Public WithEvents TXTDENU As System.Windows.Forms.TextBox
    Public WithEvents TXTDEST As System.Windows.Forms.TextBox
    Public WithEvents TXTBCES As System.Windows.Forms.TextBox
    Public WithEvents TXTNAIN As System.Windows.Forms.TextBox
    Public WithEvents TXTNAFI As System.Windows.Forms.TextBox
    Public WithEvents TXTNAINDH As System.Windows.Forms.TextBox
    Public WithEvents TXTNAFIDH As System.Windows.Forms.TextBox
    Public WithEvents LBMATERIAL As System.Windows.Forms.ListBox
    Public WithEvents CMDSALVARDADOS As System.Windows.Forms.Button

    ''' <summary>
    ''' Code written as the first character of the second line of XARQDAT; the shown buttons use 1
    ''' (draw), 8 (video) and 9 (exit).
    ''' </summary>
    Dim XTIPO As Short
    ''' <summary>
    ''' Set only by VERIFICADADOS, and True only after every required text box was non-empty.
    ''' </summary>
    Dim XFLAGVERIFICA As Boolean
    ''' <summary>
    ''' Material rows 1 to NM; SUBLBMATERIAL reads columns 1, 2, 7 and 13 to 16.
    ''' </summary>
    Dim MATERIAL(101, 16) As String

    Private Sub CMDDESENHAR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDDESENHAR.Click
        CMDFR1_Click(CMDFR1, New System.EventArgs())
        ' USERS5 is written before validation, so it keeps the combo text even when drawing is
        ' then refused.
        ZwSoft.ZwCAD.ApplicationServices.Application.SetSystemVariable("USERS5", Me.ComboBox0.Text)
        Call VERIFICADADOS()
        If XFLAGVERIFICA = True Then
            If FLAGSALVAR = True Then
                If MsgBox("Deseja SALVAR ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                    CMDSALVARDADOS_Click(CMDSALVARDADOS, New System.EventArgs())
                    ' A save cancelled in its dialog leaves FLAGSALVAR set: drawing stops, as on declining.
                    If FLAGSALVAR = True Then Exit Sub
                Else
                    Exit Sub
                End If
            End If
            ' Reached only after validation passed and any pending save was done.
            XTIPO = 1
            Call GRAVARARQDAT()
            Me.Close()
        End If
    End Sub

    Private Sub CMDVIDEO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMDVIDEO.Click
        ' Video skips both validation and the save prompt.
        XTIPO = 8
        Call GRAVARARQDAT()
        Me.Close()
    End Sub

    Private Sub CMDSAIR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMDSAIR.Click
        ' Unlike drawing, exit writes code 9 and closes whether the save is accepted, declined or
        ' cancelled.
        If FLAGSALVAR = True Then
            If MsgBox("Deseja SALVAR ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aviso") = MsgBoxResult.Yes Then
                CMDSALVARDADOS_Click(CMDSALVARDADOS, New System.EventArgs())
            End If
        End If
        XTIPO = 9
        Call GRAVARARQDAT()
        Me.Close()
    End Sub

    Public Sub LERARQDAT()
        Dim XLINHA As String
        FileOpen(1, XARQDAT, OpenMode.Input)
        XNOME = LineInput(1)
        XLINHA = LineInput(1)
        ' Only one character is read as the code, so "9abc" gives XTIPO 9 and XARQTXT "abc"; a
        ' non-digit first character gives 0.
        XTIPO = Val(Mid(XLINHA, 1, 1))
        XARQTXT = Mid(XLINHA, 2)
        FileClose(1)
    End Sub

    Public Sub GRAVARARQDAT()
        ' Output mode replaces the whole file, in the layout LERARQDAT expects.
        FileOpen(1, XARQDAT, OpenMode.Output)
        PrintLine(1, XNOME)
        PrintLine(1, XTIPO & XARQTXT)
        FileClose(1)
    End Sub

    Public Sub VERIFICADADOS()

        ' Cleared first so an earlier successful check cannot let a now-empty field through.
        XFLAGVERIFICA = False
        ' Fields are checked in a fixed order and the check stops at the first empty one, focusing
        ' it, so the user is told about one missing field at a time; only an exact empty string
        ' fails, so spaces pass.
        If TXTCLIE.Text = "" Then
            TXTCLIE.Focus()
            MsgBox("*** Informe o Nome do Cliente. ***")
            Exit Sub
        End If

        If TXTREFE.Text = "" Then
            TXTREFE.Focus()
            MsgBox("*** Informe o Numero do Relatorio. ***")
            Exit Sub
        End If

        If TXTENDR.Text = "" Then
            TXTENDR.Focus()
            MsgBox("*** Informe o Endereço. ***")
            Exit Sub
        End If

        If TXTBCES.Text = "" Then
            TXTBCES.Focus()
            MsgBox("*** Informe o Bairro / Cidade / Estado. ***")
            Exit Sub
        End If

        If TXTNFUR.Text = "" Then
            TXTNFUR.Focus()
            MsgBox("*** Informe o Numero do furo. ***")
            Exit Sub
        End If
        If TXTDIMA.Text = "" Then
            TXTDIMA.Focus()
            MsgBox("*** Informe a Data de Inicio. ***")
            Exit Sub
        End If
        If TXTCOT1.Text = "" Then
            TXTCOT1.Focus()
            MsgBox("*** Informe a Cota do Furo. ***")
            Exit Sub
        End If
        If TXTENGE.Text = "" Then
            TXTENGE.Focus()
            MsgBox("*** Informe o revestimento. ***")
            Exit Sub
        End If
        If TXTDENU.Text = "" Then
            TXTDENU.Focus()
            MsgBox("*** Informe o Numero do Desenho. ***")
            Exit Sub
        End If
        If TXTDEST.Text = "" Then
            TXTDEST.Focus()
            MsgBox("*** Informe o Nome do Desenhista. ***")
            Exit Sub
        End If

        If TXTNAIN.Text = "" Then
            TXTNAIN.Focus()
            MsgBox("*** Informe o Nivel Inicial. ***")
            Exit Sub
        End If

        If TXTNAINDH.Text = "" Then
            TXTNAINDH.Focus()
            MsgBox("*** Informe a Data e Hora do Nivel Inicial. ***")
            Exit Sub
        End If

        If TXTNAFI.Text = "" Then
            TXTNAFI.Focus()
            MsgBox("*** Informe o Nivel Final. ***")
            Exit Sub
        End If

        If TXTNAFIDH.Text = "" Then
            TXTNAFIDH.Focus()
            MsgBox("*** Informe a Data e Hora do Nivel Final. ***")
            Exit Sub
        End If

        XFLAGVERIFICA = True

    End Sub

    'LBMATERIAL
    Public Sub SUBLBMATERIAL()
        Dim XMAT(7) As String
        ' Cleared first so each call rebuilds the list instead of appending duplicates.
        LBMATERIAL.Items.Clear()
        ' With NM zero or less the list stays empty.
        For I = 1 To NM
            XMAT(1) = MATERIAL(I, 1)
            XMAT(2) = MATERIAL(I, 2)
            ' Format "!@@@@@@@@" left-aligns into 8 characters, padding with trailing spaces, so
            ' "AB" becomes "AB" plus six spaces and the columns line up; Mid first cuts longer
            ' values to 8.
            XMAT(3) = VB6.Format(Mid(MATERIAL(I, 13), 1, 8), "!@@@@@@@@")
            XMAT(4) = VB6.Format(Mid(MATERIAL(I, 14), 1, 8), "!@@@@@@@@")
            XMAT(5) = VB6.Format(Mid(MATERIAL(I, 15), 1, 8), "!@@@@@@@@")
            XMAT(6) = VB6.Format(Mid(MATERIAL(I, 16), 1, 8), "!@@@@@@@@")
            XMAT(7) = VB6.Format(Mid(MATERIAL(I, 7), 1, 20), "!@@@@@@@@@@@@@@@@@@@@")
            Me.LBMATERIAL.Items.Add(XMAT(1) & " " & XMAT(2) & "  " & XMAT(3) & " " & XMAT(4) & " " & XMAT(5) & " " & XMAT(6) & "  " & XMAT(7))
        Next I
    End Sub

    Public Function SUBMATERIAL(ByRef MATN) As Object
        Dim II As Short
        SUBMATERIAL = "NENHUM"
        II = 0
        ' The scan never stops early, so if LMN holds the value more than once the last index
        ' wins; no match returns "NENHUM".
        Do While II <= 10
            If MATN = LMN(II) Then
                SUBMATERIAL = LMC(II)
            End If
            II = II + 1
        Loop
    End Function

    Public Function SUBIMATERIAL(ByRef MATN) As Object
        Dim II As Short
        SUBIMATERIAL = 0
        II = 0
        ' Same scan as SUBMATERIAL, returning the index instead; no match returns 0, the same as a
        ' match at index 0.
        Do While II <= 10
            If MATN = LMN(II) Then
                SUBIMATERIAL = II
            End If
            II = II + 1
        Loop
    End Function

    Public Sub SUBGRAVAREF()
        Dim XLLL(,) As String
        Dim IREG, LIN As Short
        Dim NAOACHOU As Boolean
        Dim MUDOU As Boolean
        ' Holds records 1 to 9999 in memory, with columns 1 to 4 matching the four lines of each
        ' record.
        ReDim XLLL(9999, 4)
        ' NAOACHOU stays True only when no record has this report number, and that is what
        ' triggers the append below.
        NAOACHOU = True
        MUDOU = False
        ' The file must exist and hold complete four-line records, because each pass reads four
        ' lines without checking EOF between them.
        FileOpen(3, XARQREF, OpenMode.Input)
        LIN = 0
        Do Until EOF(3) = True
            LIN = LIN + 1
            XLLL(LIN, 1) = LineInput(3)
            XLLL(LIN, 2) = LineInput(3)
            XLLL(LIN, 3) = LineInput(3)
            XLLL(LIN, 4) = LineInput(3)
            ' Every record with this report number is updated, not just the first.
            If XLLL(LIN, 1) = TXTREFE.Text Then
                NAOACHOU = False
                ' MUDOU is set only when a stored field differs, so an unchanged file is not
                ' rewritten.
                If (XLLL(LIN, 2) <> TXTCLIE.Text) Or (XLLL(LIN, 3) <> TXTENDR.Text) Or (XLLL(LIN, 4) <> TXTBCES.Text) Then
                    XLLL(LIN, 2) = TXTCLIE.Text
                    XLLL(LIN, 3) = TXTENDR.Text
                    XLLL(LIN, 4) = TXTBCES.Text
                    MUDOU = True
                End If
            End If
        Loop
        FileClose(3)
        ' Example: two stored records and no match give LIN 3, and the new record is written
        ' third.
        If NAOACHOU = True Then
            LIN = LIN + 1
            XLLL(LIN, 1) = TXTREFE.Text
            XLLL(LIN, 2) = TXTCLIE.Text
            XLLL(LIN, 3) = TXTENDR.Text
            XLLL(LIN, 4) = TXTBCES.Text
        End If
        If NAOACHOU = True Or MUDOU = True Then
            ' The whole file is rewritten from memory in its original order, with any new record
            ' at the end.
            FileOpen(3, XARQREF, OpenMode.Output)
            For IREG = 1 To LIN
                PrintLine(3, XLLL(IREG, 1))
                PrintLine(3, XLLL(IREG, 2))
                PrintLine(3, XLLL(IREG, 3))
                PrintLine(3, XLLL(IREG, 4))
            Next IREG
            FileClose(3)
        End If
    End Sub

    Public Sub SUBLERREF()
        Dim XLINHA1, XLINHA2, XLINHA3, XLINHA4 As String
        FileOpen(3, XARQREF, OpenMode.Input)
        ' All records are scanned, so when the report number appears more than once the last match
        ' fills the fields; with no match the text boxes keep their current values.
        Do Until EOF(3) = True
            XLINHA1 = LineInput(3)
            XLINHA2 = LineInput(3)
            XLINHA3 = LineInput(3)
            XLINHA4 = LineInput(3)
            If XLINHA1 = TXTREFE.Text Then
                TXTCLIE.Text = XLINHA2
                TXTENDR.Text = XLINHA3
                TXTBCES.Text = XLINHA4
            End If
        Loop
        FileClose(3)
    End Sub

End Class
