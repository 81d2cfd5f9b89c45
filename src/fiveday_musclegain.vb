Option Strict Off
Option Explicit On

''' <summary>
''' Five-day muscle gain screen. Both day panels sit at (0,16) with size 232 by 256, so only the one
''' brought to front shows. Page 1 holds days 1 to 3 and the routine controls; page 2 holds days 4
''' and 5.
''' </summary>
Public Class fiveday_musclegain

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub MenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem1.Click

        'Load Routines form
        If frmWorkoutWizard Is Nothing Then

            frmWorkoutWizard = New WorkoutWizard
        Else

            ' Home closes any existing routines form and opens a new one, so that screen always
            ' starts fresh.
            frmWorkoutWizard.Close()
            frmWorkoutWizard = New WorkoutWizard
        End If
        frmWorkoutWizard.Show()

    End Sub

    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load Shaping form
        If frmshaping Is Nothing Then

            frmshaping = New shaping
        End If

        frmshaping.Show()

    End Sub


    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load anatomy form
        If frmanatomy Is Nothing Then

            frmanatomy = New anatomy
        End If

        frmanatomy.Show()

    End Sub

    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load wts form
        If frmwts Is Nothing Then

            frmwts = New wts

        End If

        frmwts.Show()

    End Sub


    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load traininglogs form
        If frmtraininglogs Is Nothing Then

            frmtraininglogs = New traininglogs

        End If

        frmtraininglogs.Show()

    End Sub

    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load exDemos form
        If frmexDemos Is Nothing Then

            frmexDemos = New exDemos

        End If

        frmexDemos.Show()

    End Sub

    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        'Load MuscleGain form
        If frmMuscleGain Is Nothing Then

            frmMuscleGain = New musclegain
        End If

        frmMuscleGain.Show()

    End Sub

    Private Sub PictureBox25_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox25.Click

        ' Page 1 arrow. Raising the second panel over the first shows page 2.
        panel_fiveday2_musclegain.BringToFront()

    End Sub


    Private Sub PictureBox26_Clicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox26.Click

        ' Page 2 arrow. Raising the first panel back over the second returns to page 1.
        panel_fiveday_musclegain.BringToFront()

    End Sub




    ''' <summary>
    ''' Each muscle form is created on the first tap and kept in a shared variable, so later taps
    ''' show that same instance.
    ''' </summary>
    Private Sub Button51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button51.Click

        'Load chest_exercises form
        If frmchest_exercises Is Nothing Then

            frmchest_exercises = New chest_exercises
        End If

        frmchest_exercises.Show()

    End Sub

    Private Sub Button47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button47.Click

        'Load shoulder_exercises form
        If frmShoulder_exercises Is Nothing Then

            frmShoulder_exercises = New shoulder_exercises
        End If

        frmShoulder_exercises.Show()

    End Sub

    Private Sub Button50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button50.Click

        'Load calf_exercises form
        If frmcalf_exercises Is Nothing Then

            frmcalf_exercises = New calf_exercises
        End If

        frmcalf_exercises.Show()

    End Sub

    Private Sub Button59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button59.Click

        'Load quad_exercises form
        If frmquad_exercises Is Nothing Then

            frmquad_exercises = New quad_exercises
        End If

        frmquad_exercises.Show()

    End Sub


    ''' <summary>
    ''' Calves appears on both day 2 and day 4. This button and Button50 share frmcalf_exercises, so
    ''' either one shows the same form.
    ''' </summary>
    Private Sub Button66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button66.Click

        'Load calf_exercises form
        If frmcalf_exercises Is Nothing Then

            frmcalf_exercises = New calf_exercises
        End If

        frmcalf_exercises.Show()

    End Sub

    Private Sub Button67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button67.Click

        'Load Hamstring_Exercises form
        If frmHamstring_Exercises Is Nothing Then

            frmHamstring_Exercises = New Hamstring_Exercises

        End If

        frmHamstring_Exercises.Show()


    End Sub

    Private Sub Button58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button58.Click

        'Load ab_exercises form
        If frmab_exercises Is Nothing Then

            frmab_exercises = New ab_exercises
        End If

        frmab_exercises.Show()


    End Sub

    ''' <summary>
    ''' Abs appears on both day 1 and day 3. This button and Button58 share frmab_exercises.
    ''' </summary>
    Private Sub Button46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button46.Click

        'Load ab_exercises form
        If frmab_exercises Is Nothing Then

            frmab_exercises = New ab_exercises
        End If

        frmab_exercises.Show()

    End Sub

    Private Sub Button48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button48.Click

        'Load Back_exercises form
        If frmBack_exercises Is Nothing Then

            frmBack_exercises = New Back_exercises


        End If

        frmBack_exercises.Show()

    End Sub

    Private Sub Button63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button63.Click

        'Load Bicep_exercises form
        If frmBicep_Exercises Is Nothing Then

            frmBicep_Exercises = New Bicep_Exercises


        End If

        frmBicep_Exercises.Show()

    End Sub

    Private Sub Button62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button62.Click

        'Load Tricep_exercises form
        If frmTricep_Exercises Is Nothing Then

            frmTricep_Exercises = New Tricep_Exercises


        End If

        frmTricep_Exercises.Show()

    End Sub

    Private Sub Button49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button49.Click

        'Load Forearm_Exercises form
        If frmForearm_Exercises Is Nothing Then

            frmForearm_Exercises = New Forearm_Exercises


        End If

        frmForearm_Exercises.Show()

    End Sub


    Private Sub routineOverviewBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles routineOverviewBtn.Click

        'Load routine_overview form
        If frmroutine_overview Is Nothing Then

            frmroutine_overview = New routine_overview
        End If

        frmroutine_overview.Show()

    End Sub


    Private Sub fiveday_musclegain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        loadRoutines()

    End Sub
    ''' <summary>
    ''' Items are appended, never cleared, so this must run only once per form instance; the Load
    ''' handler calls it.
    ''' </summary>
    Sub loadRoutines()
        'Loads combobox of routines and links them up to form to display

        cmbRoutines.Items.Add("--Change Routine--")
        cmbRoutines.Items.Add("German Volume Training")
        cmbRoutines.Items.Add("Supersets")


        ' Setting the index raises SelectedIndexChanged, which runs gotoRoutine. The placeholder
        ' text matches no branch there, so nothing opens on load. Keep the placeholder as item 0.
        cmbRoutines.SelectedIndex = 0

    End Sub

    Private Sub cmbRoutines_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRoutines.SelectedIndexChanged

        gotoRoutine()

    End Sub

    ''' <summary>
    ''' The routine is chosen by the combo's display text, so each string tested here must match an
    ''' item added in loadRoutines exactly, or that choice does nothing.
    ''' </summary>
    Sub gotoRoutine()

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Check if "Drop Sets" was selected from combo box in fiveday_drops routine 
        If cmbRoutines.Text = "Drop Sets" Then

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Check if "German Volume Training" was selected from combo box in fiveday_gmv routine 
        If cmbRoutines.Text = "German Volume Training" Then

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Bring up routine page to setup and display workout 
            'only close if it was already formed - so if it were super sets to gmv, close superset to free memory then load new one, Otherwise just load one
            If frmfiveday_gmv Is Nothing Then

                frmfiveday_gmv = New fiveday_gmv

            Else

                ' Closing the old instance and building a new one keeps a single routine form open
                ' and starts it from its initial state instead of showing a closed form again.
                frmfiveday_gmv.Close()
                frmfiveday_gmv = New fiveday_gmv

            End If

            frmfiveday_gmv.Show()

        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Check if "Rest-Pause" was selected from combo box in fiveday_restpause routine 
        If cmbRoutines.Text = "Rest-Pause" Then


        End If

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Check if "Supersets" was selected from combo box in fiveday_supersets routine

        If cmbRoutines.Text = "Supersets" Then

            '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''' Bring up routine page to setup and display workout 'only close if it was already formed - so if it were super sets to gmv, close superset to free memory then load new one, Otherwise just load one
            If frmfiveday_supersets Is Nothing Then

                frmfiveday_supersets = New fiveday_supersets

            Else

                ' Same close-and-recreate rule as the German Volume Training branch.
                frmfiveday_supersets.Close()
                frmfiveday_supersets = New fiveday_supersets

            End If

            frmfiveday_supersets.Show()

        End If

    End Sub

End Class
