''' <summary>
''' Walks from the start screen into the muscle gain, shaping and anatomy hubs and checks which
''' screen each choice brings up. Screens that are not taken from a formTracker slot are found by
''' Showing, which looks for the visible open form of the given type. The muscle gain case picks a
''' routine in the three-day split's combo box and pumps messages so that the selection's handler
''' can open German Volume Training. The anatomy case requires the panel's buttons to carry exactly
''' the sixteen captions in the table, compared after sorting, and each button to show its own list.
''' </summary>
Public Class HubTests
    Inherits ProgramTest

    ''' <summary>The open screen of this type that the user sees now.</summary>
    Private Shared Function Showing(ByVal screen As Type) As Form
        ' SingleOrDefault fails if two visible forms of the type are open, and gives Nothing when
        ' there is none.
        Return Application.OpenForms.Cast(Of Form).SingleOrDefault(Function(f) f.GetType() Is screen AndAlso f.Visible)
    End Function

    <Fact>
    Public Sub MuscleGainThreeDaysLeadsOnToGermanVolumeTraining()
        Tap(Opened(New WorkoutWizard).muscle_gain)
        Tap(formTracker.frmMuscleGain.Button1)
        Dim split = DirectCast(Showing(GetType(threeday_musclegain)), threeday_musclegain)
        Assert.NotNull(split)
        split.cmbRoutines.SelectedItem = "German Volume Training"
        Application.DoEvents()
        Assert.NotNull(Showing(GetType(GermanVolumeTraining)))
    End Sub

    <Fact>
    Public Sub ShapingLowerBodyShowsLowerBody()
        Tap(Opened(New WorkoutWizard).shaping)
        Tap(formTracker.frmshaping.Button2)
        Assert.NotNull(Showing(GetType(lower_body)))
    End Sub

    <Fact>
    Public Sub EachAnatomyButtonShowsItsMuscleGroupsList()
        Tap(Opened(New WorkoutWizard).anatomy)
        Dim lists As New Dictionary(Of String, Type) From {
            {"Chest", GetType(chest_exercises_all)}, {"Shoulders", GetType(shoulder_exercises_all)},
            {"Trapezius", GetType(Traps_Exercises_All)}, {"Biceps", GetType(bicep_exercises_all)},
            {"Triceps", GetType(Tricep_Exercises_All)}, {"Forearms", GetType(Forearm_Exercises_All)},
            {"Abs", GetType(ab_exercises_all)}, {"Lats", GetType(Lat_Exercises_All)},
            {"Midback", GetType(Midback_Exercises_All)}, {"Lower Back", GetType(Lower_Back_Exercises_All)},
            {"Glutes", GetType(Glute_Exercises_All)}, {"Quadriceps", GetType(quad_exercises_all)},
            {"Hamstrings", GetType(Hamstring_Exercises_All)}, {"Calves", GetType(calf_exercises_all)},
            {"Outer Thigh", GetType(Outer_Thigh_Exercises_All)}, {"Inner Thigh", GetType(Inner_Thigh_Exercises_All)}}
        Dim buttons = formTracker.frmanatomy.Panel_anatomy.Controls.OfType(Of Button)().ToList()
        Assert.Equal(lists.Keys.OrderBy(Function(k) k), buttons.Select(Function(b) b.Text).OrderBy(Function(k) k))
        For Each button As Button In buttons
            Tap(button)
            Assert.True(Showing(lists(button.Text)) IsNot Nothing, button.Text & " should show " & lists(button.Text).Name)
        Next
    End Sub

    <Fact>
    Public Sub HomeFromEachHubShowsTheStartScreenAgain()
        ' Home must be the hub's first menu item, and it must hide the hub and leave the start
        ' screen in frmWorkoutWizard visible.
        Dim goHome = Sub(hub As Form)
                         Tap(hub.Menu.MenuItems(0))
                         Assert.False(hub.Visible, hub.GetType().Name)
                         Assert.True(formTracker.frmWorkoutWizard.Visible)
                     End Sub
        Tap(Opened(New WorkoutWizard).muscle_gain)
        goHome(formTracker.frmMuscleGain)
        Tap(formTracker.frmWorkoutWizard.shaping)
        goHome(formTracker.frmshaping)
        Tap(formTracker.frmWorkoutWizard.anatomy)
        goHome(formTracker.frmanatomy)
    End Sub

End Class
