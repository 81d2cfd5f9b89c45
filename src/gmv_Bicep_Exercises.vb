''' <summary>
''' Opens other forms of the application from this form's menu items, buttons and pictures. Each
''' handler keeps its target form in a variable declared outside this class. Most handlers create
''' that form only when the variable is Nothing and otherwise call Show on the instance made
''' earlier, so repeated clicks reuse one form per variable. The workout wizard handler is the only
''' exception: it closes any existing wizard and builds a new one each time.
''' </summary>
Public Class gmv_Bicep_Exercises

    Public Sub New()
        ' The base Form constructor runs first so that InitializeComponent adds the designer's
        ' controls to an already initialised form.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Main Controls"
    '#########################################START MAIN CONTROLS###################################################
    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click
        ' Unlike the other handlers, this one never reuses the stored wizard. The first click
        ' creates it, and every later click closes the old instance and replaces it. Each click
        ' therefore shows a newly constructed wizard.
        If frmWorkoutWizard Is Nothing Then
            frmWorkoutWizard = New WorkoutWizard
        Else
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If

        frmWorkoutWizard.Show()
    End Sub
    ''' <summary>
    ''' Lazy single instance: the form is built on the first call only, and later calls show that
    ''' same object again.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmshaping Is Nothing Then
            frmshaping = New shaping
        End If

        frmshaping.Show()
    End Sub
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmanatomy Is Nothing Then
            frmanatomy = New anatomy
        End If

        frmanatomy.Show()
    End Sub
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmwts Is Nothing Then
            frmwts = New wts
        End If

        frmwts.Show()
    End Sub
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmtraininglogs Is Nothing Then
            frmtraininglogs = New traininglogs
        End If

        frmtraininglogs.Show()
    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmexDemos Is Nothing Then
            frmexDemos = New exDemos
        End If

        frmexDemos.Show()
    End Sub
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmMuscleGain Is Nothing Then
            frmMuscleGain = New musclegain
        End If

        frmMuscleGain.Show()
    End Sub

    '##############################################END MAIN CONTROLS#####################################################
#End Region
#Region "Module Specific Controls"

    '############################################START BICEPS CONTROLS#####################################################
    Private Sub Button138_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button138.Click
        ' The exercise form is created once and kept in its variable, so a second click on this
        ' button shows the existing form instead of a duplicate.
        If frmStanding_Barbell_Curls Is Nothing Then
            frmStanding_Barbell_Curls = New Standing_Barbell_Curls
        End If

        frmStanding_Barbell_Curls.Show()

    End Sub
    Private Sub Button143_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmChins Is Nothing Then
            frmChins = New Chins
        End If
        frmChins.Show()

    End Sub
    Private Sub Button142_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If frmSeated_Cable_Rows Is Nothing Then
            frmSeated_Cable_Rows = New Seated_Cable_Rows
        End If
        frmSeated_Cable_Rows.Show()

    End Sub
    Private Sub Button140_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button140.Click
        If frmSeated_Dumbbell_Curls Is Nothing Then
            frmSeated_Dumbbell_Curls = New Seated_Dumbbell_Curls
        End If
        frmSeated_Dumbbell_Curls.Show()
    End Sub
    ''' <summary>
    ''' The sheet form uses its own variable, separate from the exercise form opened by the button.
    ''' Both can be created and shown independently.
    ''' </summary>
    Private Sub PictureBox2_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If frmStanding_Barbell_Curls_Sheet Is Nothing Then
            frmStanding_Barbell_Curls_Sheet = New Standing_Barbell_Curls_Sheet
        End If
        frmStanding_Barbell_Curls_Sheet.Show()
    End Sub
    ''' <summary>
    ''' This follows the same pattern as the standing curls sheet, with a separate variable for the
    ''' seated dumbbell curls sheet.
    ''' </summary>
    Private Sub PictureBox3_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        If frmSeated_Dumbbell_Curls_Sheet Is Nothing Then
            frmSeated_Dumbbell_Curls_Sheet = New Seated_Dumbbell_Curls_Sheet
        End If
        frmSeated_Dumbbell_Curls_Sheet.Show()
    End Sub

    ''' <summary>
    ''' This opens the combined bicep exercises form, again creating it only while its variable is
    ''' still Nothing.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If frmbicep_exercises_all Is Nothing Then
            frmbicep_exercises_all = New bicep_exercises_all
        End If
        frmbicep_exercises_all.Show()
    End Sub
    '#################################################### START HELP FOR FORM #######################################################
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' The help form is held in one variable, so repeated presses of the help button show the
        ' same instance.
        If frmhelp_gmv Is Nothing Then
            frmhelp_gmv = New help_gmv
        End If
        frmhelp_gmv.Show()
    End Sub
    '#########################################################################################################################################

    '##########################################END BICEPS CONTROLS#######################################################

#End Region

End Class
