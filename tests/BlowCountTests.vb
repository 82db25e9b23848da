''' <summary>
''' Drives the blow-count grid. Each row is typed into the depth and blow boxes, added with the OK
''' button, and shown in LBGOLPES as one fixed-width line per depth. The tests check that rows are
''' sorted by depth whatever the order of entry, and that a depth already listed replaces its row
''' while a blank depth adds nothing. They also check that selecting a row loads it back into the
''' boxes and that Delete removes it. The last test checks that Enter steps through the seven entry
''' boxes to OK.
''' </summary>
Public Class BlowCountTests

    ''' <summary>
    ''' Only the first blow box is typed. The later assertions expect 15 to appear in the first
    ''' penetration column by default.
    ''' </summary>
    Private Sub AddRow(ByVal FORM As SONDAGEM.FormSONDAGEM, ByVal depth As String, ByVal blows As String)
        Type(FORM.TXTPROFS, depth)
        Type(FORM.TXTGO1S, blows)
        Click(FORM.CMDOK)
    End Sub

    Private Function Depths(ByVal FORM As SONDAGEM.FormSONDAGEM) As String()
        ' A row's first five characters are its depth in the zero-padded form 00.00, so a typed 3
        ' reads 03.00.
        Return FORM.LBGOLPES.Items.Cast(Of String)().Select(Function(ROW) ROW.Substring(0, 5)).ToArray()
    End Function

    <Fact>
    Public Sub RowsAreAddedInDepthOrderWithPenetrationDefaulting()
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            AddRow(FORM, "3", "12")
            AddRow(FORM, "1", "4")
            AddRow(FORM, "2", "7")
            Assert.Equal({"01.00", "02.00", "03.00"}, Depths(FORM))
            Assert.StartsWith("01.00    4     15", FORM.LBGOLPES.Items(0))
            Assert.Equal("", FORM.TXTPROFS.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TheSameDepthUpdatesItsRowAndABlankDepthAddsNothing()
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            AddRow(FORM, "1", "4")
            AddRow(FORM, "2", "7")
            ' 2.0 normalises to 02.00, matching the existing row, so it updates that row instead
            ' of adding a third.
            AddRow(FORM, "2.0", "9")
            AddRow(FORM, "", "5")
            Assert.Equal({"01.00", "02.00"}, Depths(FORM))
            Assert.StartsWith("02.00    9 ", FORM.LBGOLPES.Items(1))
            Assert.Equal(1, FORM.LBGOLPES.SelectedIndex)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingARowFillsTheFieldsAndDeleteRemovesIt()
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            AddRow(FORM, "1", "4")
            AddRow(FORM, "2", "7")
            AddRow(FORM, "3", "12")
            FORM.LBGOLPES.SelectedIndex = 1
            Assert.Equal({"02.00", "7 ", "15"}, {FORM.TXTPROFS.Text, FORM.TXTGO1S.Text, FORM.TXTCA1S.Text})
            Click(FORM.CMDDEL)
            Assert.Equal({"01.00", "03.00"}, Depths(FORM))
            FORM.LBGOLPES.SelectedIndex = 1
            Click(FORM.CMDDEL)
            Assert.Equal({"01.00"}, Depths(FORM))
            Assert.Equal(0, FORM.LBGOLPES.SelectedIndex)
        End Using
    End Sub

    ''' <summary>Enter as the box receives it: a KeyPress of carriage return.</summary>
    Private Sub PressEnter(ByVal box As TextBox)
        ' OnKeyPress is protected, so reflection raises the KeyPress event that the keyboard would
        ' give the box.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(box, {New KeyPressEventArgs(ChrW(13))})
    End Sub

    <Fact>
    Public Sub EnterMovesToTheNextField()
        NewSurvey("EMPRESA")
        Using FORM = ShownForm()
            FORM.TXTPROFS.Focus()
            Dim BOXES = {FORM.TXTPROFS, FORM.TXTGO1S, FORM.TXTCA1S, FORM.TXTGO2S, FORM.TXTCA2S, FORM.TXTGO3S, FORM.TXTCA3S}
            For Each BOX In BOXES
                PressEnter(BOX)
            Next
            Assert.True(FORM.CMDOK.Focused)
        End Using
    End Sub
End Class
