''' <summary>
''' Drives the full exercise lists by tapping their buttons, worksheet icons and page arrows, and
''' checks which screen each tap brings up. Shows finds that screen as the one form that turned
''' visible during the tap. The quad list is walked across both pages and back, and a worksheet icon
''' tapped twice must yield its sheet only once, held in its formTracker slot. The broad case opens
''' twelve lists and treats each 48-pixel-wide picture in the first container as a page arrow. It
''' matches each row's button, and the icon within 2 pixels of its height, against type names built
''' from the button text.
''' </summary>
Public Class ExerciseListTests
    Inherits ProgramTest

    ''' <summary>Taps a control and gives back the one screen that tap opened, or Nothing.</summary>
    Private Shared Function Shows(ByVal control As Object) As Form
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        Tap(control)
        ' SingleOrDefault gives Nothing when the tap showed no new screen and fails when it showed
        ' more than one.
        Return Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso Not before.Contains(f)).SingleOrDefault()
    End Function

    <Fact>
    Public Sub ShowAllOpensTheFullListWhoseRowsAndArrowOpenTheirScreens()
        Dim group = Opened(New quad_exercises)
        Dim page1 = Assert.IsType(Of quad_exercises_all)(Shows(group.Button3))
        Dim page2 = Assert.IsType(Of quad_exercises_allp2)(Shows(page1.PictureBox2))
        page1.Hide()
        Assert.Same(page1, Shows(page2.PictureBox2))

        Assert.IsType(Of Leg_Extensions)(Shows(page2.Button142))
        Dim sheet = Assert.IsType(Of Leg_Extensions_Sheet)(Shows(page2.PictureBox4))
        ' A second tap shows nothing new, because the sheet already on screen is the one kept in
        ' frmLeg_Extensions_Sheet.
        Assert.Null(Shows(page2.PictureBox4))
        Assert.Same(sheet, formTracker.frmLeg_Extensions_Sheet)
    End Sub

    <Fact>
    Public Sub TrapsBarbellShrugsWorksheetOpensItsOwnSheet()
        Dim list = Opened(New Traps_Exercises_All)
        Assert.IsType(Of Barbell_Shrugs_Sheet)(Shows(list.PictureBox5))
    End Sub

    ''' <summary>
    ''' On every full list each button opens its own demonstration and the worksheet icon on its row
    ''' opens the worksheet its caption names, whose name ends with the demonstration's; a page arrow
    ''' shows the other page of the same list.
    ''' </summary>
    <Fact>
    Public Sub EveryRowOpensTheDemonstrationAndWorksheetItsCaptionNames()
        Dim lists As Form() = {New chest_exercises_all_p2, New bicep_exercises_all, New ab_exercises_all, New quad_exercises_all,
            New quad_exercises_allp2, New Lat_Exercises_All, New Lat_Exercises_Allp2, New Midback_Exercises_All,
            New Hamstring_Exercises_All, New Forearm_Exercises_All, New calf_exercises_all, New Glute_Exercises_All}
        ' Removing "_p2" and then "p2" maps quad_exercises_allp2 and quad_exercises_all to the
        ' same stem, so an arrow must lead to a different type with the same stem.
        Dim pageless = Function(f As Form) f.GetType().Name.Replace("_p2", "").Replace("p2", "")
        For Each list As Form In lists
            Opened(list)
            Dim rows = list.Controls(0).Controls
            For Each arrow In rows.OfType(Of PictureBox)().Where(Function(p) p.Width = 48)
                Dim other = Shows(arrow)
                Assert.NotEqual(list.GetType(), other.GetType())
                Assert.Equal(pageless(list), pageless(other))
            Next
            For Each button As Button In rows.OfType(Of Button)()
                Dim icon = rows.OfType(Of PictureBox)().Single(Function(p) Math.Abs(p.Top - button.Top) <= 2)
                ' A caption such as "Leg Extensions" would become Leg_Extensions; hyphens also
                ' become underscores.
                Dim exercise = button.Text.Replace(" ", "_").Replace("-", "_")
                Assert.EndsWith(Shows(button).GetType().Name, exercise, StringComparison.OrdinalIgnoreCase)
                Assert.Contains(Shows(icon).GetType().Name, {exercise & "_Sheet", exercise & "_Sheets"}, StringComparer.OrdinalIgnoreCase)
            Next
            ' Every screen is hidden before the next list is checked, so Shows reports only
            ' screens that the next taps bring up.
            Application.OpenForms.Cast(Of Form)().ToList().ForEach(Sub(f) f.Hide())
        Next
    End Sub

End Class
