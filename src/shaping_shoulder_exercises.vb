''' <summary>
''' Acts as a navigation hub that opens other forms from menu items, buttons and picture boxes. Each
''' handler works through a form slot in formTracker, which is shared with other code, so no more
''' than one instance per slot is held. Most handlers create a form only when its slot is Nothing
''' and then call Show on whatever the slot holds, so the same instance comes back on later clicks.
''' The workout wizard handler instead closes any existing wizard and replaces it. The other forms
''' need no particular order of calls because each slot is independent.
''' </summary>
Public Class shaping_shoulder_exercises

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        ' Unlike the other handlers, this one never reuses an existing wizard: any wizard already
        ' in the slot is closed and replaced, so each click shows a fresh instance in its starting
        ' state.
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard
        Else
            ' Close runs before the slot is overwritten so that the old window does not stay on
            ' screen after formTracker no longer refers to it.
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard
        End If

        ' Show runs after either branch, and in both cases it targets the newly created wizard.
        formTracker.frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The slot is filled only on the first call, and later calls reuse the same form object.
        ' Anything that form keeps in its fields therefore carries over between showings.
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping
        End If

        formTracker.frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy
        End If

        formTracker.frmanatomy.Show()


    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts
        End If
        formTracker.frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs
        End If
        formTracker.frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos
        End If

        formTracker.frmexDemos.Show()
    End Sub


    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain
        End If

        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' The three buttons open exercise forms, and the three picture boxes below open matching sheet
    ''' forms. Each one uses its own formTracker slot, so the barbell press form and the barbell
    ''' press sheet are separate instances.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click

        'button barbell_press

        If formTracker.frmbarbellPress Is Nothing Then
            formTracker.frmbarbellPress = New barbellPress
        End If
        formTracker.frmbarbellPress.Show()
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click


        If formTracker.frmrear_dumbell_raises Is Nothing Then
            formTracker.frmrear_dumbell_raises = New rear_dumbell_raises
        End If
        formTracker.frmrear_dumbell_raises.Show()
    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click


        If formTracker.frmside_lat_raises Is Nothing Then
            formTracker.frmside_lat_raises = New side_lat_raises
        End If
        formTracker.frmside_lat_raises.Show()
    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click

        ' A sheet form is created lazily in the same way, and repeated clicks show the instance
        ' that is already stored.
        If formTracker.frmBarbell_Press_Sheet Is Nothing Then
            formTracker.frmBarbell_Press_Sheet = New Barbell_Press_Sheet
        End If

        formTracker.frmBarbell_Press_Sheet.Show()

    End Sub

    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click

        If formTracker.frmRear_Dumbbell_Raises_Sheet Is Nothing Then
            formTracker.frmRear_Dumbbell_Raises_Sheet = New Rear_Dumbbell_Raises_Sheet
        End If

        formTracker.frmRear_Dumbbell_Raises_Sheet.Show()

    End Sub

    Private Sub PictureBox4_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox4.Click

        If formTracker.frmSide_Dumbbell_Raises_Sheet Is Nothing Then
            formTracker.frmSide_Dumbbell_Raises_Sheet = New Side_Dumbbell_Raises_Sheet
        End If

        formTracker.frmSide_Dumbbell_Raises_Sheet.Show()


    End Sub

    ''' <summary>
    ''' Opens the shoulder exercise list form using the same create-once-then-show rule as the other
    ''' forms.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        'shoulder exercises Button

        If formTracker.frmshoulder_exercises_all Is Nothing Then
            formTracker.frmshoulder_exercises_all = New shoulder_exercises_all
        End If
        formTracker.frmshoulder_exercises_all.Show()
    End Sub
End Class
