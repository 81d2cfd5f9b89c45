' Acts as a shoulder-exercise hub form whose click handlers each open another form of the program.
' Each handler stores its form in a variable that is not declared in this class and is shared with
' any other code using the same tracker. Most handlers create the form only when that variable is
' Nothing and then call Show, so repeated clicks bring back one instance instead of stacking
' copies. The workout wizard handler is the exception: it closes any existing wizard and always
' builds a new one.
Option Strict On
Option Explicit On
Imports FormTracker.formTracker
Public Class gmv_Shoulder_exercises
    Inherits System.Windows.Forms.Form

    Public Sub New()
        ' The base Form constructor must run before InitializeComponent creates the designer
        ' controls that the handlers rely on.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' On a first click a wizard is created; on a second click the old wizard is closed and
        ' replaced, so the user always starts it from the beginning.
        If (frmWorkoutWizard Is Nothing) Then
            frmWorkoutWizard = New WorkoutWizard()
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard()
        End If
        frmWorkoutWizard.Show()
    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new instance is made only while the shared variable is empty; otherwise the stored one
        ' is shown again.
        If (frmshaping Is Nothing) Then
            frmshaping = New shaping()
        End If
        frmshaping.Show()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmanatomy Is Nothing) Then
            frmanatomy = New anatomy()
        End If
        frmanatomy.Show()
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmwts Is Nothing) Then
            frmwts = New wts()
        End If
        frmwts.Show()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmtraininglogs Is Nothing) Then
            frmtraininglogs = New traininglogs()
        End If
        frmtraininglogs.Show()
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmexDemos Is Nothing) Then
            frmexDemos = New exDemos()
        End If
        frmexDemos.Show()
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If (frmMuscleGain Is Nothing) Then
            frmMuscleGain = New musclegain()
        End If
        frmMuscleGain.Show()

    End Sub

    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        ' Opens the barbell press form, reusing the stored instance if one exists.
        If (frmbarbellPress Is Nothing) Then
            frmbarbellPress = New barbellPress()
        End If
        frmbarbellPress.Show()

    End Sub

    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button142.Click
        If (frmside_lat_raises Is Nothing) Then
            frmside_lat_raises = New side_lat_raises()
        End If
        frmside_lat_raises.Show()

    End Sub

    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ' The picture boxes open the printable sheet forms for the matching exercises, using the
        ' same create-once rule as the buttons.
        If (frmBarbell_Press_Sheet Is Nothing) Then
            frmBarbell_Press_Sheet = New Barbell_Press_Sheet()
        End If
        frmBarbell_Press_Sheet.Show()

    End Sub
    Private Sub PictureBox4_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        If (frmSide_Dumbbell_Raises_Sheet Is Nothing) Then
            frmSide_Dumbbell_Raises_Sheet = New Side_Dumbbell_Raises_Sheet()
        End If
        frmSide_Dumbbell_Raises_Sheet.Show()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the form listing every shoulder exercise.
        If (frmshoulder_exercises_all Is Nothing) Then
            frmshoulder_exercises_all = New shoulder_exercises_all()
        End If
        frmshoulder_exercises_all.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens the help form for this section.
        If (frmhelp_gmv Is Nothing) Then
            frmhelp_gmv = New help_gmv()
        End If
        frmhelp_gmv.Show()
    End Sub

End Class
