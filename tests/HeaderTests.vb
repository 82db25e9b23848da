''' <summary>
''' Checks how header fields are rewritten when focus leaves them, and how the boring number fills
''' client data from the reference file. Type moves focus on as Tab does, and that is what triggers
''' each rewrite. Numbers gain two decimals or leading zeros (12 becomes 0012, 3 becomes 03), and
''' water-level text is upper-cased. Non-numeric density text is kept as typed, while an empty
''' report number becomes 0000.
''' </summary>
Public Class HeaderTests

    <Fact>
    Public Sub LeavingAFieldNormalisesIt()
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            Type(FORM.TXTCOT1, "12.5")
            Type(FORM.TXTENGE, "2")
            Type(FORM.TXTNAIN, "seco")
            Type(FORM.TXTNAFI, "1.2")
            Type(FORM.TXTDENU, "3")
            Type(FORM.TXTREFE, "12")
            Assert.Equal({"12.50", "2.00", "SECO", "1.20", "03", "0012"},
                         {FORM.TXTCOT1.Text, FORM.TXTENGE.Text, FORM.TXTNAIN.Text, FORM.TXTNAFI.Text, FORM.TXTDENU.Text, FORM.TXTREFE.Text})
            Type(FORM.TXTNAIN, "nfe")
            Type(FORM.TXTDENU, "A1")
            Type(FORM.TXTREFE, "")
            Assert.Equal({"NFE", "A1", "0000"}, {FORM.TXTNAIN.Text, FORM.TXTDENU.Text, FORM.TXTREFE.Text})
        End Using
    End Sub

    ''' <summary>
    ''' Each record is four lines: the report number, the client, the street address and the
    ''' district/city/state. The report number typed as 12 is expected to match the record 0012.
    ''' </summary>
    Private Const REFERENCES As String = "0011" & vbCrLf & "OUTRO CLIENTE" & vbCrLf & "RUA A, 1" & vbCrLf & "LAPA/SAO PAULO/SP" & vbCrLf &
                                         "0012" & vbCrLf & "CONSTRUTORA X" & vbCrLf & "RUA B, 2" & vbCrLf & "CENTRO/CAMPINAS/SP" & vbCrLf

    <Fact>
    Public Sub LeavingTheBoringNumberFillsTheReportsRecord()
        NewSurvey("EMPRESA", references:=REFERENCES)
        Using FORM = ShownForm()
            Type(FORM.TXTREFE, "12")
            Type(FORM.TXTNFUR, "SP-02")
            Assert.Equal({"CONSTRUTORA X", "RUA B, 2", "CENTRO/CAMPINAS/SP"}, {FORM.TXTCLIE.Text, FORM.TXTENDR.Text, FORM.TXTBCES.Text})
        End Using
    End Sub

    <Fact>
    Public Sub BoringSP01OrAnAddressAlreadyGivenLooksNothingUp()
        NewSurvey("EMPRESA", references:=REFERENCES)
        Using FORM = ShownForm()
            Type(FORM.TXTREFE, "12")
            Type(FORM.TXTNFUR, "SP-01")
            Assert.Equal("", FORM.TXTCLIE.Text)
            Type(FORM.TXTENDR, "RUA C, 3")
            Type(FORM.TXTNFUR, "SP-03")
            Assert.Equal({"", "RUA C, 3"}, {FORM.TXTCLIE.Text, FORM.TXTENDR.Text})
        End Using
    End Sub
End Class
