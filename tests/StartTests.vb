''' <summary>
''' Tests that the survey command opens its form with the expected title, caption, material list and
''' model count, and that each panel button shows only its own frame. Each test prepares data with
''' NewSurvey, then RunCommand records the form's state from a timer tick and closes the form so the
''' command returns.
''' </summary>
Public Class StartTests

    ''' <summary>What the running window shows, read while the command's modal form is open.</summary>
    Private Function RunCommand() As Dictionary(Of String, Object)
        Dim SEEN As New Dictionary(Of String, Object)
        ' The tick runs while the command call below is still blocked, because that call returns
        ' only after the form closes.
        Dim TIMER As New Timer With {.Interval = 100}
        AddHandler TIMER.Tick,
            Sub()
                Dim FORM = Application.OpenForms.OfType(Of SONDAGEM.FormSONDAGEM)().FirstOrDefault()
                If FORM Is Nothing Then Return
                ' Stopping first keeps later ticks from reading or clicking the form again.
                TIMER.Stop()
                SEEN("title") = FORM.Text
                SEEN("caption") = FORM.FRMSONDAGEM.Text
                SEEN("materials") = FORM.ComboBox4.Items.Cast(Of Object)().Select(Function(I) I.ToString()).ToArray()
                SEEN("models") = FORM.ComboBox0.Items.Count
                ' After this click the test expects Frame2 alone visible and CMDFR2 disabled.
                FORM.CMDFR2.PerformClick()
                SEEN("panel2") = {FORM.Frame1.Visible, FORM.Frame2.Visible, FORM.Frame3.Visible, FORM.CMDFR2.Enabled}
                FORM.CMDFR3.PerformClick()
                SEEN("panel3") = {FORM.Frame1.Visible, FORM.Frame2.Visible, FORM.Frame3.Visible, FORM.CMDFR3.Enabled}
                ' Text box visibility is read while panel 3 is shown.
                SEEN("texts") = {FORM.TXTTEXTO.Visible, FORM.TXTTEXTO1.Visible, FORM.TXTTEXTO2.Visible, FORM.TXTTEXTO3.Visible}
                FORM.CMDFR1.PerformClick()
                SEEN("panel1") = {FORM.Frame1.Visible, FORM.Frame2.Visible, FORM.Frame3.Visible, FORM.CMDFR1.Enabled}
                ' Closing lets the command call return, so RunCommand can hand back what it
                ' recorded.
                FORM.Close()
            End Sub
        TIMER.Start()
        Call New SONDAGEM.ComandoSONDAGEM().SONDAGEM()
        Return SEEN
    End Function

    <Fact>
    Public Sub CommandOpensTheFormFromTheDataFileAndSwitchesPanels()
        NewSurvey("EMPRESA", "/obras/0012-SP-01.txt")
        Dim SEEN = RunCommand()
        ' The expected title is the first NewSurvey argument plus " * BOLETIM DE SONDAGEM", and
        ' the expected caption is the path argument.
        Assert.Equal("EMPRESA * BOLETIM DE SONDAGEM", SEEN("title"))
        Assert.Equal("/obras/0012-SP-01.txt", SEEN("caption"))
        Assert.Equal({"NENHUM", "ATERRO", "ARGILA", "AREIA1", "AREIA2", "SILTE", "ORGANICO", "CONCRETO", "RESIDUAL", "FRAGMENTOS", "PEDREGULHOS"}, SEEN("materials"))
        Assert.Equal(1, SEEN("models"))
        Assert.Equal({False, True, False, False}, SEEN("panel2"))
        Assert.Equal({False, False, True, False}, SEEN("panel3"))
        Assert.Equal({True, False, False, False}, SEEN("panel1"))
        Assert.Equal({True, False, False, False}, SEEN("texts"))
    End Sub

    <Fact>
    Public Sub OnlyTheThreeTextNameShowsThreeDescriptionBoxes()
        NewSurvey("BELSANEX")
        ' With this data TXTTEXTO is expected hidden and the other three shown, the reverse of the
        ' first test.
        Assert.Equal({False, True, True, True}, RunCommand()("texts"))
    End Sub
End Class
