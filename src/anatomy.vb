''' <summary>
''' Anatomy Chart: one button per muscle group, each opening that group's full exercise list.
''' The body chart art is missing, so the screen shows the buttons only.
''' </summary>
Partial Public Class anatomy

    ''' <summary>
    ''' The constructor only runs the designer setup; it creates no list form, because each list is
    ''' built on its button's first tap.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Home never reuses the cached home form. Any existing instance is closed and a new one is
    ''' built and shown, so the user always lands on a fresh home screen.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Comparing Is Nothing with True gives the same result as Is Nothing alone, so this branch
        ' runs only when no home form has been made yet.
        If formTracker.frmWorkoutWizard Is Nothing = True Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' A closed form is disposed and cannot be shown again, so the slot gets a new
            ' WorkoutWizard before the Show below.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If
        ' Both branches reach this Show, and it always acts on the instance built just above.
        formTracker.frmWorkoutWizard.Show()
    End Sub

    ''' <summary>
    ''' Each of the sixteen button handlers follows one rule: it creates the group's list form only
    ''' when its formTracker slot is empty, then shows that same instance, so a list keeps its state
    ''' between visits. The slots are shared, so other screens that fill the same slot use this very
    ''' instance; for example, the page-two chest arrow reuses frmchest_exercises_all.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If formTracker.frmchest_exercises_all Is Nothing Then formTracker.frmchest_exercises_all = New chest_exercises_all
        formTracker.frmchest_exercises_all.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If formTracker.frmshoulder_exercises_all Is Nothing Then formTracker.frmshoulder_exercises_all = New shoulder_exercises_all
        formTracker.frmshoulder_exercises_all.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If formTracker.frmTraps_Exercises_All Is Nothing Then formTracker.frmTraps_Exercises_All = New Traps_Exercises_All
        formTracker.frmTraps_Exercises_All.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' The bicep list opens on its first page. The second page opens from that form's own arrow
        ' and is kept in a separate slot, frmbicep_exercises_all_p2.
        If formTracker.frmbicep_exercises_all Is Nothing Then formTracker.frmbicep_exercises_all = New bicep_exercises_all
        formTracker.frmbicep_exercises_all.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If formTracker.frmTricep_Exercises_All Is Nothing Then formTracker.frmTricep_Exercises_All = New Tricep_Exercises_All
        formTracker.frmTricep_Exercises_All.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If formTracker.frmForearm_Exercises_All Is Nothing Then formTracker.frmForearm_Exercises_All = New Forearm_Exercises_All
        formTracker.frmForearm_Exercises_All.Show()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If formTracker.frmab_exercises_all Is Nothing Then formTracker.frmab_exercises_all = New ab_exercises_all
        formTracker.frmab_exercises_all.Show()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If formTracker.frmLat_Exercises_All Is Nothing Then formTracker.frmLat_Exercises_All = New Lat_Exercises_All
        formTracker.frmLat_Exercises_All.Show()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        If formTracker.frmMidback_Exercises_All Is Nothing Then formTracker.frmMidback_Exercises_All = New Midback_Exercises_All
        formTracker.frmMidback_Exercises_All.Show()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If formTracker.frmLower_Back_Exercises_All Is Nothing Then formTracker.frmLower_Back_Exercises_All = New Lower_Back_Exercises_All
        formTracker.frmLower_Back_Exercises_All.Show()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        If formTracker.frmGlute_Exercises_All Is Nothing Then formTracker.frmGlute_Exercises_All = New Glute_Exercises_All
        formTracker.frmGlute_Exercises_All.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Button1 on the German Volume Training quad screen also fills this slot, so whichever
        ' screen opens the quad list first creates the instance that both use.
        If formTracker.frmquad_exercises_all Is Nothing Then formTracker.frmquad_exercises_all = New quad_exercises_all
        formTracker.frmquad_exercises_all.Show()
    End Sub

    ' The slot is spelled Hamstrings while the type is Hamstring_Exercises_All.
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The test and the Show both read frmHamstrings_Exercises_All. If only one of them pointed
        ' at a different slot, a form could be built but never shown, or Show could run on an
        ' empty slot.
        If formTracker.frmHamstrings_Exercises_All Is Nothing Then formTracker.frmHamstrings_Exercises_All = New Hamstring_Exercises_All
        formTracker.frmHamstrings_Exercises_All.Show()
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        If formTracker.frmcalf_exercises_all Is Nothing Then formTracker.frmcalf_exercises_all = New calf_exercises_all
        formTracker.frmcalf_exercises_all.Show()
    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        If formTracker.frmOuter_Thigh_Exercises_All Is Nothing Then formTracker.frmOuter_Thigh_Exercises_All = New Outer_Thigh_Exercises_All
        formTracker.frmOuter_Thigh_Exercises_All.Show()
    End Sub

    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        ' Inner thigh is the last of the sixteen groups. A new group needs its own formTracker
        ' slot, its own form type and a handler of this same shape.
        If formTracker.frmInner_Thigh_Exercises_All Is Nothing Then formTracker.frmInner_Thigh_Exercises_All = New Inner_Thigh_Exercises_All
        formTracker.frmInner_Thigh_Exercises_All.Show()
    End Sub

End Class
