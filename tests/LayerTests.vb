''' <summary>
''' Exercises the layer panel opened by CMDFR3. Each layer is a top depth, a bottom depth, up to
''' four material combos and a description, and CMDOKM adds it to LBMATERIAL. Rows are fixed-width
''' text sorted by top depth, and a top depth already listed replaces its row. Equal top and bottom
''' depths put the end-of-boring text into the description. The data-file name decides whether one
''' description box or three are used; the last test uses the three-box name.
''' </summary>
Public Class LayerTests

    Private Function Layers(ByVal name As String) As SONDAGEM.FormSONDAGEM
        NewSurvey(name)
        Dim FORM = ShownForm()
        Click(FORM.CMDFR3)
        Return FORM
    End Function

    Private Sub AddLayer(ByVal FORM As SONDAGEM.FormSONDAGEM, ByVal top As String, ByVal bottom As String, ByVal material As String, ByVal text As String)
        Type(FORM.TXTPROF1S, top)
        Type(FORM.TXTPROF2S, bottom)
        Type(FORM.ComboBox1, material)
        ' Typing Nothing only passes focus through the combo; leaving it empty is what makes the
        ' form set it to NENHUM.
        Type(FORM.ComboBox2, Nothing)
        Type(FORM.ComboBox3, Nothing)
        Type(FORM.TXTTEXTO, text)
        Click(FORM.CMDOKM)
    End Sub

    <Fact>
    Public Sub LayersAreListedInDepthOrderWithTheirMaterials()
        Using FORM = Layers("EMPRESA")
            AddLayer(FORM, "2", "5", "AREIA1", "AREIA FINA")
            AddLayer(FORM, "0", "2", "ARGILA", "ARGILA MOLE")
            ' The layer with top 00.00 is listed first although it was added second. The
            ' description column is padded to twenty characters, so ARGILA MOLE gains nine spaces.
            Assert.Equal({"00.00 02.00  ARGILA   NENHUM   NENHUM   NENHUM    ARGILA MOLE         ",
                          "02.00 05.00  AREIA1   NENHUM   NENHUM   NENHUM    AREIA FINA          "}, FORM.LBMATERIAL.Items.Cast(Of String)())
            Assert.Equal({"", "", ""}, {FORM.TXTPROF1S.Text, FORM.ComboBox1.Text, FORM.TXTTEXTO.Text})
        End Using
    End Sub

    <Fact>
    Public Sub EmptyMaterialsBecomeNenhumAndEqualDepthsEndTheBoring()
        Using FORM = Layers("EMPRESA")
            Type(FORM.TXTPROF1S, "7")
            Type(FORM.TXTPROF2S, "7")
            ' At the moment the depths are equal, ComboBox2 is still empty; it becomes NENHUM only
            ' once it is left, as the next assertion shows.
            Assert.Equal({"NENHUM", "", "LIMITE DA SONDAGEM"}, {FORM.ComboBox1.Text, FORM.ComboBox2.Text, FORM.TXTTEXTO.Text})
            Type(FORM.ComboBox1, "SILTE")
            Type(FORM.ComboBox2, Nothing)
            Type(FORM.ComboBox3, Nothing)
            Assert.Equal({"NENHUM", "NENHUM", "NENHUM"}, {FORM.ComboBox2.Text, FORM.ComboBox3.Text, FORM.ComboBox4.Text})
        End Using
    End Sub

    <Fact>
    Public Sub ALayerIsUpdatedChosenAndDeleted()
        Using FORM = Layers("EMPRESA")
            AddLayer(FORM, "0", "2", "ARGILA", "ARGILA MOLE")
            AddLayer(FORM, "2", "5", "AREIA1", "AREIA FINA")
            ' This layer has the same top depth, 00.00, as the first, so it replaces that row and
            ' the count stays at two.
            AddLayer(FORM, "0", "3", "SILTE", "SILTE ARGILOSO")
            Assert.Equal(2, FORM.LBMATERIAL.Items.Count)
            Assert.StartsWith("00.00 03.00  SILTE    NENHUM", FORM.LBMATERIAL.Items(0))
            FORM.LBMATERIAL.SelectedIndex = 1
            Assert.Equal({"02.00", "05.00", "AREIA1", "NENHUM", "AREIA FINA"},
                         {FORM.TXTPROF1S.Text, FORM.TXTPROF2S.Text, FORM.ComboBox1.Text, FORM.ComboBox2.Text, FORM.TXTTEXTO.Text})
            Click(FORM.CMDDELM)
            Assert.Equal({"00.00"}, FORM.LBMATERIAL.Items.Cast(Of String)().Select(Function(ROW) ROW.Substring(0, 5)))
            Assert.Equal({"", ""}, {FORM.TXTPROF1S.Text, FORM.TXTTEXTO.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TheThreeTextModeKeepsThreeDescriptions()
        Using FORM = Layers("BELSANEX")
            Type(FORM.TXTPROF1S, "9")
            Type(FORM.TXTPROF2S, "9")
            Assert.Equal("LIMITE DA SONDAGEM", FORM.TXTTEXTO1.Text)
            Type(FORM.ComboBox1, Nothing)
            Type(FORM.ComboBox2, Nothing)
            Type(FORM.ComboBox3, Nothing)
            Type(FORM.TXTTEXTO2, "LINHA 2")
            Type(FORM.TXTTEXTO3, "LINHA 3")
            Click(FORM.CMDOKM)
            AddLayer(FORM, "0", "9", "ATERRO", Nothing)
            ' Index 1 is the 09.00 layer, because 00.00 sorts before it. Selecting it must bring
            ' back all three descriptions while the single TXTTEXTO box stays empty.
            FORM.LBMATERIAL.SelectedIndex = 1
            Assert.Equal({"LIMITE DA SONDAGEM", "LINHA 2", "LINHA 3", ""}, {FORM.TXTTEXTO1.Text, FORM.TXTTEXTO2.Text, FORM.TXTTEXTO3.Text, FORM.TXTTEXTO.Text})
        End Using
    End Sub
End Class
