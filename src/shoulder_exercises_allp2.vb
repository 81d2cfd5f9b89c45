' Serves as a second page of shoulder exercises that opens other forms from its menu items,
' buttons and pictures. Each target form is kept in a shared field on formTracker, so every page
' in the program reuses one instance per form. Most handlers create the form only when its
' formTracker slot is Nothing and otherwise show the instance already stored there. The workout
' wizard handler is the exception: it always replaces the stored wizard with a new one.
Imports System.Data.SqlServerCe

Public Class shoulder_exercises_allp2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The designer-built controls and their Handles event bindings exist only after
    ''' InitializeComponent runs, so any setup code must come after that call.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Closes the stored wizard before creating and showing a new one, so a reopened wizard starts
    ''' from its initial state and no two wizards are open at once.
    ''' </summary>
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        If formTracker.frmWorkoutWizard Is Nothing Then
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()
        Else
            formTracker.frmWorkoutWizard.Close()
            formTracker.frmWorkoutWizard = New WorkoutWizard()
            formTracker.frmWorkoutWizard.Show()
        End If
    End Sub
    ''' <summary>
    ''' Lazily creates the form on first use and stores it in formTracker. Later clicks call Show on
    ''' that same stored instance, so its state is kept between visits.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmshaping Is Nothing Then
            formTracker.frmshaping = New shaping()
            formTracker.frmshaping.Show()
        Else
            formTracker.frmshaping.Show()

        End If
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmanatomy Is Nothing Then
            formTracker.frmanatomy = New anatomy()
            formTracker.frmanatomy.Show()
        Else
            formTracker.frmanatomy.Show()

        End If
    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmwts Is Nothing Then
            formTracker.frmwts = New wts()
            formTracker.frmwts.Show()
        Else
            formTracker.frmwts.Show()

        End If
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmtraininglogs Is Nothing Then
            formTracker.frmtraininglogs = New traininglogs()
            formTracker.frmtraininglogs.Show()
        Else
            formTracker.frmtraininglogs.Show()

        End If
    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmexDemos Is Nothing Then
            formTracker.frmexDemos = New exDemos()
            formTracker.frmexDemos.Show()
        Else
            formTracker.frmexDemos.Show()

        End If
    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If formTracker.frmMuscleGain Is Nothing Then
            formTracker.frmMuscleGain = New musclegain()
            formTracker.frmMuscleGain.Show()
        Else
            formTracker.frmMuscleGain.Show()

        End If

    End Sub
    ''' <summary>
    ''' Opens the form for the first exercise on this page, reusing the formTracker instance if one
    ''' has already been stored.
    ''' </summary>
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        If formTracker.frmLying_Side_Lateral_Raises Is Nothing Then
            formTracker.frmLying_Side_Lateral_Raises = New Lying_Side_Lateral_Raises()
            formTracker.frmLying_Side_Lateral_Raises.Show()
        Else
            formTracker.frmLying_Side_Lateral_Raises.Show()

        End If
    End Sub

    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If formTracker.frmReverse_Dumbbell_Lateral_Raises Is Nothing Then
            formTracker.frmReverse_Dumbbell_Lateral_Raises = New Reverse_Dumbbell_Lateral_Raises()
            formTracker.frmReverse_Dumbbell_Lateral_Raises.Show()
        Else
            formTracker.frmReverse_Dumbbell_Lateral_Raises.Show()

        End If
    End Sub

    ''' <summary>
    ''' Returns to the first page of shoulder exercises, reusing the instance stored in formTracker.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If formTracker.frmshoulder_exercises_all Is Nothing Then
            formTracker.frmshoulder_exercises_all = New shoulder_exercises_all()
            formTracker.frmshoulder_exercises_all.Show()
        Else
            formTracker.frmshoulder_exercises_all.Show()

        End If
        ' Show alone does not raise a form that is already visible, so BringToFront makes sure the
        ' first page ends up above this one.
        formTracker.frmshoulder_exercises_all.BringToFront()
    End Sub

    ''' <summary>
    ''' Opens the sheet form for the first exercise, separate from the form that Button138 opens.
    ''' </summary>
    Private Sub PictureBox1_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        If formTracker.frmLying_Side_Lateral_Raises_Sheet Is Nothing Then
            formTracker.frmLying_Side_Lateral_Raises_Sheet = New Lying_Side_Lateral_Raises_Sheet()
            formTracker.frmLying_Side_Lateral_Raises_Sheet.Show()
        Else
            formTracker.frmLying_Side_Lateral_Raises_Sheet.Show()

        End If
    End Sub

    ''' <summary>
    ''' Opens the sheet form for the second exercise, using the same create-or-reuse check on its
    ''' own formTracker field.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet Is Nothing Then
            formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet = New Reverse_Dumbbell_Lateral_Raises_Sheet()
            formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet.Show()
        Else
            formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet.Show()

        End If
    End Sub
End Class
