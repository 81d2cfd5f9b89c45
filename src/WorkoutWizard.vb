' Main window of a workout application, and the entry point that starts it. Main runs the message
' loop on a new instance. The Load handler first makes sure the SQL Server Compact database file
' and its two tables exist, then calls HideAll and HideAllp2 to hide every form held in
' formTracker's fields. Menu and control click handlers open secondary forms lazily: each one
' creates its form only while its formTracker field is still Nothing, stores it there and shows
' it, so later clicks on any control tied to that field reuse one instance. formTracker is the
' shared state that links these click handlers with the two hide routines.
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D
Imports System.Data.SqlClient
Imports System.IO

Partial Public Class WorkoutWizard

    ''' <summary>
    ''' Application.Run blocks until this form closes, so the program lives exactly as long as this
    ''' window. The instance is passed straight to Run and this class never stores it in
    ''' formTracker.
    ''' </summary>
    Public Shared Sub Main()
        Application.Run(New WorkoutWizard)
    End Sub

    ''' <summary>
    ''' InitializeComponent must run before the form is used, because it creates the menu items and
    ''' controls named in the Handles clauses below; only once they exist are their Click events
    ''' wired to these handlers.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Opens the musclegain form. The Nothing check means the form is built on the first click
    ''' only, and later clicks call Show on the same instance, so any state it holds survives
    ''' between openings. MenuItem3_Click runs the same steps on the same field, so the menu item
    ''' and this control lead to one shared window.
    ''' </summary>
    Private Sub muscle_gain_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles muscle_gain.Click
        If formTracker.frmMuscleGain Is Nothing Then formTracker.frmMuscleGain = New musclegain
        formTracker.frmMuscleGain.Show()
    End Sub

    ''' <summary>
    ''' Menu route to the same musclegain instance as muscle_gain_Clicked. Both handlers read and
    ''' write formTracker.frmMuscleGain, so whichever runs first creates the form and the other
    ''' reuses it.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click

        If formTracker.frmMuscleGain Is Nothing Then formTracker.frmMuscleGain = New musclegain
        formTracker.frmMuscleGain.Show()

    End Sub

    ''' <summary>
    ''' Menu route to the shaping form. It shares formTracker.frmshaping with shaping_Clicked, so
    ''' the first of the two to run creates the instance. Show is non-modal, so this handler returns
    ''' at once and the main window stays usable while shaping is open.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        If formTracker.frmshaping Is Nothing Then formTracker.frmshaping = New shaping
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Control route to the same shaping instance as MenuItem4_Click; a form made by either handler
    ''' is the one shown by both.
    ''' </summary>
    Private Sub shaping_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles shaping.Click
        If formTracker.frmshaping Is Nothing Then formTracker.frmshaping = New shaping
        formTracker.frmshaping.Show()
    End Sub

    ''' <summary>
    ''' Opens the wts form through formTracker.frmwts. logs_Clicked uses the same field, so the menu
    ''' item and the logs control share one window.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        If formTracker.frmwts Is Nothing Then formTracker.frmwts = New wts
        formTracker.frmwts.Show()

    End Sub
    ''' <summary>
    ''' Creates the anatomy form on first use and shows the stored instance on every later click.
    ''' MenuItem10_Click works on the same field.
    ''' </summary>
    Private Sub anatomy_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles anatomy.Click
        If formTracker.frmanatomy Is Nothing Then formTracker.frmanatomy = New anatomy
        formTracker.frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Menu route to the anatomy instance shared with anatomy_Clicked; neither handler ever
    ''' replaces a form once it has been stored.
    ''' </summary>
    Private Sub MenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem10.Click
        If formTracker.frmanatomy Is Nothing Then formTracker.frmanatomy = New anatomy
        formTracker.frmanatomy.Show()
    End Sub
    ''' <summary>
    ''' Control route to the wts instance shared with MenuItem5_Click.
    ''' </summary>
    Private Sub logs_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles logs.Click
        If formTracker.frmwts Is Nothing Then formTracker.frmwts = New wts
        formTracker.frmwts.Show()
    End Sub

    ''' <summary>
    ''' The order matters: the database is set up first, then both hide routines run. If
    ''' CreateDatabase throws, the exception leaves this handler before HideAll and HideAllp2 are
    ''' reached, so no form is hidden. HideAll and HideAllp2 are two halves of one list, so both
    ''' calls are needed to cover every field.
    ''' </summary>
    Private Sub WorkoutWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CreateDatabase()
        HideAll()
        HideAllp2()
    End Sub

    ''' <summary>
    ''' Creates the database file and its schema only when the file is missing. An existing file is
    ''' left as it is, with no check that its tables exist or match the columns below. If a CREATE
    ''' TABLE fails after the file was made, the Finally block still closes the connection and the
    ''' exception travels up to Load. Because the file now exists, a later call skips this whole
    ''' block.
    ''' </summary>
    Private Sub CreateDatabase()

        'makes file in my documents
        If (File.Exists("\My Documents\pww_dbase.sdf")) = False Then
            ' The path is rooted but has no drive letter, so it resolves from the root of the
            ' current file system. It must stay identical in the File.Exists check, here and in
            ' the connection string below, or the check, the creation and the open would refer to
            ' different files. SqlCeEngine.CreateDatabase makes an empty database file with no
            ' tables.
            Dim en As New SqlCeEngine("data source=\My Documents\pww_dbase.sdf")
            en.CreateDatabase()
            ' The engine is released before a connection is opened on the new file; the engine is
            ' needed only to make the file.
            en.Dispose()

            ' Points at the same file the engine just created. Connection string keywords are not
            ' case-sensitive, so "Data Source" here and "data source" in the engine's string name
            ' the same setting.
            Dim ConnectString As String = "Data Source=\My Documents\pww_dbase.sdf"
            Dim con As New SqlCeConnection(ConnectString)

            Try
                ' Open sits inside the Try so that the Finally block closes the connection even
                ' when Open or either CREATE TABLE fails. The exception itself is not caught here
                ' and reaches the caller.
                con.Open()

                'this creates the table for the workout wizard
                Dim strSQL As String = "CREATE TABLE Workout_ppc (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,exercise nchar(35),set_number int,weight int,reps int,comment nchar(255))"

                ' IDENTITY(0,1) makes exercise_id start at 0 and rise by 1, so the first saved row
                ' gets 0 and the second gets 1; inserts leave that column out. The nchar columns
                ' are fixed length, so a user_name of 'Sam' is stored padded with spaces to 30
                ' characters. A text longer than 30, 35 or 255 characters does not fit its column.
                Dim command As SqlCeCommand = New SqlCeCommand(strSQL, con)
                ' Text marks the string as a plain SQL statement. The setting stays in place when
                ' the same command is reused for the second table.
                command.CommandType = CommandType.Text
                ' Runs the first CREATE TABLE. If it fails, control jumps to Finally and the notes
                ' table is never attempted.
                command.ExecuteNonQuery()

                'this creates the table for the journal
                strSQL = "CREATE TABLE notes (exercise_id int IDENTITY(0,1) Primary Key NOT NULL,user_name nchar(30),date datetime,words nchar(255))"
                ' The same command and open connection are reused; only CommandText changes. notes
                ' uses the same IDENTITY(0,1) key scheme as Workout_ppc, starting at 0, and its
                ' words column is fixed at 255 characters.
                command.CommandText = strSQL

                command.ExecuteNonQuery()
            Finally
                'closing connection
                con.Close()
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Hides, one by one, every form whose formTracker field is set. Each line checks for Nothing
    ''' first because forms are created only on first use, and calling Hide through a field that is
    ''' still Nothing would throw a NullReferenceException. Hide only makes a form invisible: the
    ''' instances stay in their fields with their current state, so a later Show reuses them. A
    ''' field listed in neither this method nor HideAllp2 is not hidden at load.
    ''' </summary>
    Public Sub HideAll()

        ' Acts on whatever instance formTracker.frmWorkoutWizard holds. This class never assigns
        ' Main's instance to that field, so during Load this line reaches the running main window
        ' only if other code has stored it there.
        If Not formTracker.frmWorkoutWizard Is Nothing Then formTracker.frmWorkoutWizard.Hide()
        If Not formTracker.frmMuscleGain Is Nothing Then formTracker.frmMuscleGain.Hide()
        If Not formTracker.frmshaping Is Nothing Then formTracker.frmshaping.Hide()
        If Not formTracker.frmanatomy Is Nothing Then formTracker.frmanatomy.Hide()
        If Not formTracker.frmwts Is Nothing Then formTracker.frmwts.Hide()
        ' Of the fields in this method, only frmMuscleGain, frmshaping, frmanatomy and frmwts are
        ' assigned by this class. The rest, from here on, are set only by other code, and the
        ' Nothing check skips any that are still empty.
        If Not formTracker.frmthreeday_musclegain Is Nothing Then formTracker.frmthreeday_musclegain.Hide()
        If Not formTracker.frmroutine_overview Is Nothing Then formTracker.frmroutine_overview.Hide()
        If Not formTracker.frmfourday_musclegain Is Nothing Then formTracker.frmfourday_musclegain.Hide()
        If Not formTracker.frmfiveday_musclegain Is Nothing Then formTracker.frmfiveday_musclegain.Hide()
        If Not formTracker.frmshaping_fullbody Is Nothing Then formTracker.frmshaping_fullbody.Hide()
        If Not formTracker.frmlower_body Is Nothing Then formTracker.frmlower_body.Hide()
        If Not formTracker.frmsthreeday Is Nothing Then formTracker.frmsthreeday.Hide()
        If Not formTracker.frmsfourday Is Nothing Then formTracker.frmsfourday.Hide()
        If Not formTracker.frmsfiveday Is Nothing Then formTracker.frmsfiveday.Hide()
        ' The lines are grouped by the names of the fields they touch, but each one stands alone.
        ' The order of the Hide calls does not change the outcome, so a new field can go into any
        ' group.
        If Not formTracker.frmchest_exercises Is Nothing Then formTracker.frmchest_exercises.Hide()
        If Not formTracker.frmshaping_chest_exercises Is Nothing Then formTracker.frmshaping_chest_exercises.Hide()
        If Not formTracker.frmdeclineBenchPress Is Nothing Then formTracker.frmdeclineBenchPress.Hide()
        If Not formTracker.frmflyes Is Nothing Then formTracker.frmflyes.Hide()
        If Not formTracker.frmbenchPress Is Nothing Then formTracker.frmbenchPress.Hide()
        If Not formTracker.frmInclineBenchPress Is Nothing Then formTracker.frmInclineBenchPress.Hide()
        If Not formTracker.frmShoulder_exercises Is Nothing Then formTracker.frmShoulder_exercises.Hide()
        If Not formTracker.frmbarbellPress Is Nothing Then formTracker.frmbarbellPress.Hide()
        If Not formTracker.frmrear_dumbell_raises Is Nothing Then formTracker.frmrear_dumbell_raises.Hide()
        If Not formTracker.frmside_lat_raises Is Nothing Then formTracker.frmside_lat_raises.Hide()
        If Not formTracker.frmshaping_shoulder_exercises Is Nothing Then formTracker.frmshaping_shoulder_exercises.Hide()
        If Not formTracker.frmcalf_exercises Is Nothing Then formTracker.frmcalf_exercises.Hide()
        If Not formTracker.frmStanding_Calf_Raises Is Nothing Then formTracker.frmStanding_Calf_Raises.Hide()
        If Not formTracker.frmSeated_Calf_Raises Is Nothing Then formTracker.frmSeated_Calf_Raises.Hide()
        If Not formTracker.frmshaping_calf_exercises Is Nothing Then formTracker.frmshaping_calf_exercises.Hide()

        ' Same rule for this block: an empty field is skipped, and a set field is hidden but not
        ' released.
        If Not formTracker.frmquad_exercises Is Nothing Then formTracker.frmquad_exercises.Hide()
        If Not formTracker.frmSquats Is Nothing Then formTracker.frmSquats.Hide()
        If Not formTracker.frmLeg_Press Is Nothing Then formTracker.frmLeg_Press.Hide()
        If Not formTracker.frmLunges Is Nothing Then formTracker.frmLunges.Hide()
        If Not formTracker.frmLeg_Extensions Is Nothing Then formTracker.frmLeg_Extensions.Hide()
        If Not formTracker.frmshaping_quad_exercises Is Nothing Then formTracker.frmshaping_quad_exercises.Hide()

        If Not formTracker.frmHamstring_Exercises Is Nothing Then formTracker.frmHamstring_Exercises.Hide()
        If Not formTracker.frmLeg_Curls Is Nothing Then formTracker.frmLeg_Curls.Hide()
        If Not formTracker.frmStiff_Legged_Deadlifts Is Nothing Then formTracker.frmStiff_Legged_Deadlifts.Hide()
        If Not formTracker.frmshapingHamstring_Exercises Is Nothing Then formTracker.frmshapingHamstring_Exercises.Hide()

        ' Each If reads the field once for the check and once for the call; both refer to the same
        ' formTracker member, so a typo in one name but not the other would hide the wrong form or
        ' test the wrong field.
        If Not formTracker.frmab_exercises Is Nothing Then formTracker.frmab_exercises.Hide()
        If Not formTracker.frmFloor_Crunches Is Nothing Then formTracker.frmFloor_Crunches.Hide()
        If Not formTracker.frmLeg_Raises Is Nothing Then formTracker.frmLeg_Raises.Hide()
        If Not formTracker.frmshaping_ab_exercises Is Nothing Then formTracker.frmshaping_ab_exercises.Hide()

        If Not formTracker.frmBack_exercises Is Nothing Then formTracker.frmBack_exercises.Hide()
        If Not formTracker.frmMachine_Pullovers Is Nothing Then formTracker.frmMachine_Pullovers.Hide()
        If Not formTracker.frmReverse_Grip_Barbell_Rows Is Nothing Then formTracker.frmReverse_Grip_Barbell_Rows.Hide()
        If Not formTracker.frmSeated_Cable_Rows Is Nothing Then formTracker.frmSeated_Cable_Rows.Hide()
        If Not formTracker.frmChins Is Nothing Then formTracker.frmChins.Hide()
        If Not formTracker.frmshaping_Back_exercises Is Nothing Then formTracker.frmshaping_Back_exercises.Hide()
        If Not formTracker.frmBicep_Exercises Is Nothing Then formTracker.frmBicep_Exercises.Hide()


        ' These fields follow the same guard-then-Hide pattern; the grouping is only for reading
        ' and carries no meaning for the code.
        If Not formTracker.frmStanding_Barbell_Curls Is Nothing Then formTracker.frmStanding_Barbell_Curls.Hide()
        If Not formTracker.frmSeated_Dumbbell_Curls Is Nothing Then formTracker.frmSeated_Dumbbell_Curls.Hide()
        If Not formTracker.frmshaping_Bicep_Exercises Is Nothing Then formTracker.frmshaping_Bicep_Exercises.Hide()
        If Not formTracker.frmTricep_Exercises Is Nothing Then formTracker.frmTricep_Exercises.Hide()
        If Not formTracker.frmCable_Pull_Downs Is Nothing Then formTracker.frmCable_Pull_Downs.Hide()
        If Not formTracker.frmBarbell_Extensions Is Nothing Then formTracker.frmBarbell_Extensions.Hide()
        If Not formTracker.frmshaping_Tricep_Exercises Is Nothing Then formTracker.frmshaping_Tricep_Exercises.Hide()
        If Not formTracker.frmForearm_Exercises Is Nothing Then formTracker.frmForearm_Exercises.Hide()
        If Not formTracker.frmWrist_Curls Is Nothing Then formTracker.frmWrist_Curls.Hide()
        If Not formTracker.frmHammer_Curls Is Nothing Then formTracker.frmHammer_Curls.Hide()
        If Not formTracker.frmShaping_Forearm_Exercises Is Nothing Then formTracker.frmShaping_Forearm_Exercises.Hide()

        If Not formTracker.frmshaping_thigh_exercises Is Nothing Then formTracker.frmshaping_thigh_exercises.Hide()

        If Not formTracker.frmCable_Abductors Is Nothing Then formTracker.frmCable_Abductors.Hide()
        If Not formTracker.frmCable_Adductors Is Nothing Then formTracker.frmCable_Adductors.Hide()
        If Not formTracker.frmCable_Adductors Is Nothing Then formTracker.frmCable_Adductors.Hide()

        ' The fields ending in _all and their p2 variants are hidden like the single-exercise
        ' fields; a p2 field and its base field are separate members, each needing its own line.
        If Not formTracker.frmshoulder_exercises_all Is Nothing Then formTracker.frmshoulder_exercises_all.Hide()
        If Not formTracker.frmDumbbell_Presses Is Nothing Then formTracker.frmDumbbell_Presses.Hide()
        If Not formTracker.frmFront_Dumbbell_Raises Is Nothing Then formTracker.frmFront_Dumbbell_Raises.Hide()
        If Not formTracker.frmbicep_exercises_all Is Nothing Then formTracker.frmbicep_exercises_all.Hide()
        If Not formTracker.frmDumbbell_Concentration_Curls Is Nothing Then formTracker.frmDumbbell_Concentration_Curls.Hide()
        If Not formTracker.frmLying_Dumbbell_Curls Is Nothing Then formTracker.frmLying_Dumbbell_Curls.Hide()
        If Not formTracker.frmPreacher_Curls Is Nothing Then formTracker.frmPreacher_Curls.Hide()
        If Not formTracker.frmForearm_Exercises_All Is Nothing Then formTracker.frmForearm_Exercises_All.Hide()
        If Not formTracker.frmReverse_Preacher_Curls Is Nothing Then formTracker.frmReverse_Preacher_Curls.Hide()
        If Not formTracker.frmDumbbell_Wrist_Curls Is Nothing Then formTracker.frmDumbbell_Wrist_Curls.Hide()
        If Not formTracker.frmcalf_exercises_all Is Nothing Then formTracker.frmcalf_exercises_all.Hide()
        If Not formTracker.frmOne_leg_Dumbbell_Calf_Raises Is Nothing Then formTracker.frmOne_leg_Dumbbell_Calf_Raises.Hide()
        If Not formTracker.frmchest_exercises_all Is Nothing Then formTracker.frmchest_exercises_all.Hide()
        If Not formTracker.frmCable_Crossovers Is Nothing Then formTracker.frmCable_Crossovers.Hide()
        If Not formTracker.frmchest_exercises_all_p2 Is Nothing Then formTracker.frmchest_exercises_all_p2.Hide()
        If Not formTracker.frmChest_Dips Is Nothing Then formTracker.frmChest_Dips.Hide()
        If Not formTracker.frmDumbbell_Bench_Press Is Nothing Then formTracker.frmDumbbell_Bench_Press.Hide()
        If Not formTracker.frmSmith_Bench_Press Is Nothing Then formTracker.frmSmith_Bench_Press.Hide()
        If Not formTracker.frmIncline_Dumbbell_Bench_Press Is Nothing Then formTracker.frmIncline_Dumbbell_Bench_Press.Hide()
        If Not formTracker.frmSmith_Incline_Bench_Press Is Nothing Then formTracker.frmSmith_Incline_Bench_Press.Hide()
        If Not formTracker.frmab_exercises_all Is Nothing Then formTracker.frmab_exercises_all.Hide()
        If Not formTracker.frmVertical_Leg_Raises Is Nothing Then formTracker.frmVertical_Leg_Raises.Hide()
        If Not formTracker.frmRope_Crunches Is Nothing Then formTracker.frmRope_Crunches.Hide()
        If Not formTracker.frmSeated_Leg_Tucks Is Nothing Then formTracker.frmSeated_Leg_Tucks.Hide()
        If Not formTracker.frmab_exercises_allp2 Is Nothing Then formTracker.frmab_exercises_allp2.Hide()
        If Not formTracker.frmBent_Knee_Leg_Raises Is Nothing Then formTracker.frmBent_Knee_Leg_Raises.Hide()
        If Not formTracker.frmReverse_Crunches Is Nothing Then formTracker.frmReverse_Crunches.Hide()
        If Not formTracker.frmSide_Leg_Raises Is Nothing Then formTracker.frmSide_Leg_Raises.Hide()
        If Not formTracker.frmBent_Knee_Side_Leg_Raises Is Nothing Then formTracker.frmBent_Knee_Side_Leg_Raises.Hide()
        If Not formTracker.frmTwisting_Floor_Crunches Is Nothing Then formTracker.frmTwisting_Floor_Crunches.Hide()
        If Not formTracker.frmquad_exercises_all Is Nothing Then formTracker.frmquad_exercises_all.Hide()
        If Not formTracker.frmSmith_Squats Is Nothing Then formTracker.frmSmith_Squats.Hide()
        If Not formTracker.frmChest_Dips Is Nothing Then formTracker.frmChest_Dips.Hide()
        If Not formTracker.frmDumbbell_Squats Is Nothing Then formTracker.frmDumbbell_Squats.Hide()
        If Not formTracker.frmFront_Squats Is Nothing Then formTracker.frmFront_Squats.Hide()
        If Not formTracker.frmHack_Squats Is Nothing Then formTracker.frmHack_Squats.Hide()
        If Not formTracker.frmquad_exercises_allp2 Is Nothing Then formTracker.frmquad_exercises_allp2.Hide()

        ' The traps block follows the same independent guard-then-Hide pattern; removing a line
        ' here leaves that form visible at load if it was set.
        If Not formTracker.frmTraps_Exercises_All Is Nothing Then formTracker.frmTraps_Exercises_All.Hide()
        If Not formTracker.frmBarbell_Upright_Rows Is Nothing Then formTracker.frmBarbell_Upright_Rows.Hide()
        If Not formTracker.frmDumbbell_Upright_Rows Is Nothing Then formTracker.frmDumbbell_Upright_Rows.Hide()
        If Not formTracker.frmBarbell_Shrugs Is Nothing Then formTracker.frmBarbell_Shrugs.Hide()
        If Not formTracker.frmSmith_Shrugs Is Nothing Then formTracker.frmSmith_Shrugs.Hide()
        If Not formTracker.frmDumbbell_Shrugs Is Nothing Then formTracker.frmDumbbell_Shrugs.Hide()
        If Not formTracker.frmSmith_Upright_Rows Is Nothing Then formTracker.frmSmith_Upright_Rows.Hide()
        If Not formTracker.frmTraps_Exercises_Allp2 Is Nothing Then formTracker.frmTraps_Exercises_Allp2.Hide()

        If Not formTracker.frmshoulder_exercises_allp2 Is Nothing Then formTracker.frmshoulder_exercises_allp2.Hide()
        If Not formTracker.frmLying_Side_Lateral_Raises Is Nothing Then formTracker.frmLying_Side_Lateral_Raises.Hide()
        If Not formTracker.frmReverse_Dumbbell_Lateral_Raises Is Nothing Then formTracker.frmReverse_Dumbbell_Lateral_Raises.Hide()
        If Not formTracker.frmMidback_Exercises_All Is Nothing Then formTracker.frmMidback_Exercises_All.Hide()
        If Not formTracker.frmBent_Over_Barbell_Rows Is Nothing Then formTracker.frmBent_Over_Barbell_Rows.Hide()
        If Not formTracker.frmT_Bar_Rows Is Nothing Then formTracker.frmT_Bar_Rows.Hide()
        If Not formTracker.frmLat_Exercises_All Is Nothing Then formTracker.frmLat_Exercises_All.Hide()
        If Not formTracker.frmWide_Grip_Chins Is Nothing Then formTracker.frmWide_Grip_Chins.Hide()
        If Not formTracker.frmWide_Grip_Chins Is Nothing Then formTracker.frmWide_Grip_Chins.Hide()
        If Not formTracker.frmOne_Arm_Dumbbell_Rows Is Nothing Then formTracker.frmOne_Arm_Dumbbell_Rows.Hide()
        If Not formTracker.frmOuter_Thigh_Exercises_All Is Nothing Then formTracker.frmOuter_Thigh_Exercises_All.Hide()
        If Not formTracker.frmInner_Thigh_Exercises_All Is Nothing Then formTracker.frmInner_Thigh_Exercises_All.Hide()
        If Not formTracker.frmHamstrings_Exercises_All Is Nothing Then formTracker.frmHamstrings_Exercises_All.Hide()
        If Not formTracker.frmStanding_Leg_Curls Is Nothing Then formTracker.frmStanding_Leg_Curls.Hide()
        If Not formTracker.frmDumbbell_Stiff_Legged_Deadlifts Is Nothing Then formTracker.frmDumbbell_Stiff_Legged_Deadlifts.Hide()
        If Not formTracker.frmLower_Back_Exercises_All Is Nothing Then formTracker.frmLower_Back_Exercises_All.Hide()

        ' Any of these fields may be Nothing while its neighbours are set; each line is checked on
        ' its own, so one empty field never stops the ones after it.
        If Not formTracker.frmDeadlifts Is Nothing Then formTracker.frmDeadlifts.Hide()
        If Not formTracker.frmGood_Mornings Is Nothing Then formTracker.frmGood_Mornings.Hide()
        If Not formTracker.frmHyperextensions Is Nothing Then formTracker.frmHyperextensions.Hide()

        If Not formTracker.frmTricep_Exercises_All Is Nothing Then formTracker.frmTricep_Exercises_All.Hide()
        If Not formTracker.frmDumbbell_Extensions Is Nothing Then formTracker.frmDumbbell_Extensions.Hide()

        If Not formTracker.frmGlute_Exercises_All Is Nothing Then formTracker.frmGlute_Exercises_All.Hide()
        If Not formTracker.frmBench_Kickbacks Is Nothing Then formTracker.frmBench_Kickbacks.Hide()
        If Not formTracker.frmRear_Leg_Scissors Is Nothing Then formTracker.frmRear_Leg_Scissors.Hide()

        ' From here on most fields end in _Sheet. They follow the same rule, and an exercise form
        ' and its _Sheet field are hidden independently, so either may be Nothing while the other
        ' is set.
        If Not formTracker.frmBench_Press_Sheet Is Nothing Then formTracker.frmBench_Press_Sheet.Hide()
        If Not formTracker.frmIncline_Bench_Press_Sheet Is Nothing Then formTracker.frmIncline_Bench_Press_Sheet.Hide()

        If Not formTracker.frmDumbbell_Flyes_Sheet Is Nothing Then formTracker.frmDumbbell_Flyes_Sheet.Hide()

        If Not formTracker.frmDecline_Bench_Press_Sheet Is Nothing Then formTracker.frmDecline_Bench_Press_Sheet.Hide()

        ' frmGetting_Started, frmFaqs and frmSaving_and_Viewing_Workouts are hidden here, while
        ' the help forms created by this class's menu handlers are listed in HideAllp2. The split
        ' between the two methods does not follow the kind of form, so check both when adding or
        ' removing a field.
        If Not formTracker.frmGetting_Started Is Nothing Then formTracker.frmGetting_Started.Hide()

        If Not formTracker.frmFaqs Is Nothing Then formTracker.frmFaqs.Hide()
        If Not formTracker.frmSaving_and_Viewing_Workouts Is Nothing Then formTracker.frmSaving_and_Viewing_Workouts.Hide()

        If Not formTracker.frmCable_Crossovers_Sheet Is Nothing Then formTracker.frmCable_Crossovers_Sheet.Hide()
        ' Hiding the journal fields leaves the database alone. By the time Load calls this method,
        ' CreateDatabase has already run, so the file and its tables are in place before any of
        ' these forms is shown again.
        If Not formTracker.frmjournal_dates Is Nothing Then formTracker.frmjournal_dates.Hide()
        If Not formTracker.frmjournal_exercises Is Nothing Then formTracker.frmjournal_exercises.Hide()
        If Not formTracker.frmjournal_erase_entry Is Nothing Then formTracker.frmjournal_erase_entry.Hide()
        If Not formTracker.frmjournal_erase_exercise Is Nothing Then formTracker.frmjournal_erase_exercise.Hide()
        If Not formTracker.frmjournal_addnotes Is Nothing Then formTracker.frmjournal_addnotes.Hide()
        If Not formTracker.frmjournal_viewnotes Is Nothing Then formTracker.frmjournal_viewnotes.Hide()

        ' Further _Sheet fields, hidden only if already created. Nothing here creates a form, so a
        ' Nothing field stays Nothing after this method.
        If Not formTracker.frmChest_Dips_Sheet Is Nothing Then formTracker.frmChest_Dips_Sheet.Hide()
        If Not formTracker.frmDumbbell_Bench_Press_Sheet Is Nothing Then formTracker.frmDumbbell_Bench_Press_Sheet.Hide()
        If Not formTracker.frmIncline_Dumbbell_Bench_Press_Sheet Is Nothing Then formTracker.frmIncline_Dumbbell_Bench_Press_Sheet.Hide()
        If Not formTracker.frmSmith_Bench_Press_Sheet Is Nothing Then formTracker.frmSmith_Bench_Press_Sheet.Hide()
        If Not formTracker.frmSmith_Incline_Bench_Press_Sheet Is Nothing Then formTracker.frmSmith_Incline_Bench_Press_Sheet.Hide()
        If Not formTracker.frmFloor_Crunches_Sheet Is Nothing Then formTracker.frmFloor_Crunches_Sheet.Hide()
        If Not formTracker.frmRope_Crunches_Sheet Is Nothing Then formTracker.frmRope_Crunches_Sheet.Hide()


        If Not formTracker.frmLying_Leg_Raises_Sheet Is Nothing Then formTracker.frmLying_Leg_Raises_Sheet.Hide()
        If Not formTracker.frmVertical_Leg_Raises_Sheet Is Nothing Then formTracker.frmVertical_Leg_Raises_Sheet.Hide()
        If Not formTracker.frmSeated_Leg_Tucks_Sheet Is Nothing Then formTracker.frmSeated_Leg_Tucks_Sheet.Hide()
        If Not formTracker.frmBent_Knee_Leg_Raises_Sheet Is Nothing Then formTracker.frmBent_Knee_Leg_Raises_Sheet.Hide()
        If Not formTracker.frmReverse_Crunches_Sheet Is Nothing Then formTracker.frmReverse_Crunches_Sheet.Hide()
        If Not formTracker.frmSide_Leg_Raises_Sheet Is Nothing Then formTracker.frmSide_Leg_Raises_Sheet.Hide()
        If Not formTracker.frmBent_Knee_Side_Leg_Raises_Sheet Is Nothing Then formTracker.frmBent_Knee_Side_Leg_Raises_Sheet.Hide()
        If Not formTracker.frmTwisting_Floor_Crunches_Sheet Is Nothing Then formTracker.frmTwisting_Floor_Crunches_Sheet.Hide()

        ' The squat _Sheet fields follow the same guarded pattern; the result does not depend on
        ' the order of the lines.
        If Not formTracker.frmSquats_Sheet Is Nothing Then formTracker.frmSquats_Sheet.Hide()
        If Not formTracker.frmSmith_Squats_Sheet Is Nothing Then formTracker.frmSmith_Squats_Sheet.Hide()
        If Not formTracker.frmDumbbell_Squats_Sheet Is Nothing Then formTracker.frmDumbbell_Squats_Sheet.Hide()
        If Not formTracker.frmFront_Squats_Sheet Is Nothing Then formTracker.frmFront_Squats_Sheet.Hide()
        If Not formTracker.frmHack_Squats_Sheet Is Nothing Then formTracker.frmHack_Squats_Sheet.Hide()
        If Not formTracker.frmSquats_Sheet Is Nothing Then formTracker.frmSquats_Sheet.Hide()
        If Not formTracker.frmLeg_Press_Sheet Is Nothing Then formTracker.frmLeg_Press_Sheet.Hide()
        If Not formTracker.frmLunges_Sheet Is Nothing Then formTracker.frmLunges_Sheet.Hide()
        If Not formTracker.frmLeg_Extensions_Sheet Is Nothing Then formTracker.frmLeg_Extensions_Sheet.Hide()

        If Not formTracker.frmBarbell_Press_Sheet Is Nothing Then formTracker.frmBarbell_Press_Sheet.Hide()
        If Not formTracker.frmRear_Dumbbell_Raises_Sheet Is Nothing Then formTracker.frmRear_Dumbbell_Raises_Sheet.Hide()
        If Not formTracker.frmSide_Dumbbell_Raises_Sheet Is Nothing Then formTracker.frmSide_Dumbbell_Raises_Sheet.Hide()
        If Not formTracker.frmDumbbell_Presses_Sheet Is Nothing Then formTracker.frmDumbbell_Presses_Sheet.Hide()
        If Not formTracker.frmFront_Dumbbell_Raises_Sheet Is Nothing Then formTracker.frmFront_Dumbbell_Raises_Sheet.Hide()

        If Not formTracker.frmLying_Side_Lateral_Raises_Sheet Is Nothing Then formTracker.frmLying_Side_Lateral_Raises_Sheet.Hide()
        If Not formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet Is Nothing Then formTracker.frmReverse_Dumbbell_Lateral_Raises_Sheet.Hide()

        ' Curl _Sheet fields, each hidden only when its field already holds an instance.
        If Not formTracker.frmStanding_Barbell_Curls_Sheet Is Nothing Then formTracker.frmStanding_Barbell_Curls_Sheet.Hide()
        If Not formTracker.frmSeated_Dumbbell_Curls_Sheet Is Nothing Then formTracker.frmSeated_Dumbbell_Curls_Sheet.Hide()
        If Not formTracker.frmDumbbell_Concentration_Curls_Sheet Is Nothing Then formTracker.frmDumbbell_Concentration_Curls_Sheet.Hide()
        If Not formTracker.frmLying_Dumbbell_Curls_Sheet Is Nothing Then formTracker.frmLying_Dumbbell_Curls_Sheet.Hide()
        If Not formTracker.frmPreacher_Curls_Sheet Is Nothing Then formTracker.frmPreacher_Curls_Sheet.Hide()
        If Not formTracker.frmBarbell_Wrist_Curls_Sheet Is Nothing Then formTracker.frmBarbell_Wrist_Curls_Sheet.Hide()
        If Not formTracker.frmDumbbell_Wrist_Curls_Sheet Is Nothing Then formTracker.frmDumbbell_Wrist_Curls_Sheet.Hide()
        If Not formTracker.frmHammer_Curls_Sheet Is Nothing Then formTracker.frmHammer_Curls_Sheet.Hide()
        If Not formTracker.frmReverse_Preacher_Curls_Sheet Is Nothing Then formTracker.frmReverse_Preacher_Curls_Sheet.Hide()

        ' Calf and traps _Sheet fields follow the same rule and close out the first half of the
        ' list.
        If Not formTracker.frmStanding_Calf_Raises_Sheet Is Nothing Then formTracker.frmStanding_Calf_Raises_Sheet.Hide()
        If Not formTracker.frmSeated_Calf_Raises_Sheet Is Nothing Then formTracker.frmSeated_Calf_Raises_Sheet.Hide()
        If Not formTracker.frmOne_leg_Dumbbell_Calf_Raises_Sheet Is Nothing Then formTracker.frmOne_leg_Dumbbell_Calf_Raises_Sheet.Hide()

        If Not formTracker.frmBarbell_Upright_Rows_Sheet Is Nothing Then formTracker.frmBarbell_Upright_Rows_Sheet.Hide()
        If Not formTracker.frmSmith_Upright_Rows_Sheet Is Nothing Then formTracker.frmSmith_Upright_Rows_Sheet.Hide()
        If Not formTracker.frmDumbbell_Upright_Rows_Sheet Is Nothing Then formTracker.frmDumbbell_Upright_Rows_Sheet.Hide()
        If Not formTracker.frmBarbell_Shrugs_Sheet Is Nothing Then formTracker.frmBarbell_Shrugs_Sheet.Hide()
        ' Last line of the first half. The list continues in HideAllp2 with
        ' frmDumbbell_Shrugs_Sheet, which is why Load calls both methods back to back.
        If Not formTracker.frmSmith_Shrugs_Sheet Is Nothing Then formTracker.frmSmith_Shrugs_Sheet.Hide()

    End Sub

    ''' <summary>
    ''' Second half of the hide list, with the same guard-then-Hide rule as HideAll. It is Public
    ''' and does not depend on HideAll, so either can be called alone, but only the pair together
    ''' covers every field. Load calls this one right after HideAll.
    ''' </summary>
    Public Sub HideAllp2()

        ' _Sheet fields continue here; each is hidden only if set, and none is created or cleared.
        If Not formTracker.frmDumbbell_Shrugs_Sheet Is Nothing Then formTracker.frmDumbbell_Shrugs_Sheet.Hide()
        If Not formTracker.frmReverse_Grip_Pull_Downs_Sheet Is Nothing Then formTracker.frmReverse_Grip_Pull_Downs_Sheet.Hide()
        If Not formTracker.frmBarbell_Extensions_Sheet Is Nothing Then formTracker.frmBarbell_Extensions_Sheet.Hide()
        If Not formTracker.frmDumbbell_Extensions_Sheet Is Nothing Then formTracker.frmDumbbell_Extensions_Sheet.Hide()
        If Not formTracker.frmBench_Kickbacks_Sheets Is Nothing Then formTracker.frmBench_Kickbacks_Sheets.Hide()
        If Not formTracker.frmRear_Leg_Scissors_Sheet Is Nothing Then formTracker.frmRear_Leg_Scissors_Sheet.Hide()
        If Not formTracker.frmCable_Adductors_Sheet Is Nothing Then formTracker.frmCable_Adductors_Sheet.Hide()
        If Not formTracker.frmSeated_Cable_Rows_Sheet Is Nothing Then formTracker.frmSeated_Cable_Rows_Sheet.Hide()
        If Not formTracker.frmBent_Over_Barbell_Rows_Sheet Is Nothing Then formTracker.frmBent_Over_Barbell_Rows_Sheet.Hide()
        If Not formTracker.frmT_Bar_Rows_Sheet Is Nothing Then formTracker.frmT_Bar_Rows_Sheet.Hide()
        If Not formTracker.frmChins_Sheet Is Nothing Then formTracker.frmChins_Sheet.Hide()
        If Not formTracker.frmWide_Grip_Chins_Sheet Is Nothing Then formTracker.frmWide_Grip_Chins_Sheet.Hide()
        If Not formTracker.frmReverse_Grip_Barbell_Rows_Sheet Is Nothing Then formTracker.frmReverse_Grip_Barbell_Rows_Sheet.Hide()
        If Not formTracker.frmOne_Arm_Dumbbell_Rows_Sheet Is Nothing Then formTracker.frmOne_Arm_Dumbbell_Rows_Sheet.Hide()
        If Not formTracker.frmDeadlifts_Sheet Is Nothing Then formTracker.frmDeadlifts_Sheet.Hide()
        If Not formTracker.frmGood_Mornings_Sheet Is Nothing Then formTracker.frmGood_Mornings_Sheet.Hide()
        If Not formTracker.frmHyperextensions_Sheet Is Nothing Then formTracker.frmHyperextensions_Sheet.Hide()
        If Not formTracker.frmCable_Abductors_Sheet Is Nothing Then formTracker.frmCable_Abductors_Sheet.Hide()
        If Not formTracker.frmLeg_Curls_Sheet Is Nothing Then formTracker.frmLeg_Curls_Sheet.Hide()
        If Not formTracker.frmStanding_Leg_Curls_Sheet Is Nothing Then formTracker.frmStanding_Leg_Curls_Sheet.Hide()
        If Not formTracker.frmDumbbell_Leg_Curls_Sheet Is Nothing Then formTracker.frmDumbbell_Leg_Curls_Sheet.Hide()
        If Not formTracker.frmStiff_Legged_Deadlifts_Sheet Is Nothing Then formTracker.frmStiff_Legged_Deadlifts_Sheet.Hide()
        If Not formTracker.frmDumbbell_Stiff_Legged_Deadlifts_Sheet Is Nothing Then formTracker.frmDumbbell_Stiff_Legged_Deadlifts_Sheet.Hide()

        ' Like the rest, this field keeps its instance after Hide, so a later Show on it brings
        ' back the same form.
        If Not formTracker.frmMachine_Pullovers_Sheet Is Nothing Then formTracker.frmMachine_Pullovers_Sheet.Hide()

        ' The p2 field and the Dumbbell_Preacher_Curls pair are separate members, each with its
        ' own guarded line, so either may be hidden while the other is Nothing.
        If Not formTracker.frmbicep_exercises_all_p2 Is Nothing Then formTracker.frmbicep_exercises_all_p2.Hide()
        If Not formTracker.frmDumbbell_Preacher_Curls_Sheet Is Nothing Then formTracker.frmDumbbell_Preacher_Curls_Sheet.Hide()
        If Not formTracker.frmDumbbell_Preacher_Curls Is Nothing Then formTracker.frmDumbbell_Preacher_Curls.Hide()

        If Not formTracker.frmlower_abs Is Nothing Then formTracker.frmlower_abs.Hide()
        If Not formTracker.frmLat_Exercises_Allp2 Is Nothing Then formTracker.frmLat_Exercises_Allp2.Hide()
        If Not formTracker.frmDumbbell_Pullovers Is Nothing Then formTracker.frmDumbbell_Pullovers.Hide()
        If Not formTracker.frmDumbbell_Pullovers_Sheet Is Nothing Then formTracker.frmDumbbell_Pullovers_Sheet.Hide()

        ' The frmGermanVolumeTraining, supersets and gmv fields below are never assigned in this
        ' class; while they are still Nothing, their lines do nothing.
        If Not formTracker.frmGermanVolumeTraining Is Nothing Then formTracker.frmGermanVolumeTraining.Hide()
        If Not formTracker.frmSupersets Is Nothing Then formTracker.frmSupersets.Hide()
        If Not formTracker.frmsupersets_chest_exercises Is Nothing Then formTracker.frmsupersets_chest_exercises.Hide()
        If Not formTracker.frmhelp_supersets Is Nothing Then formTracker.frmhelp_supersets.Hide()
        If Not formTracker.frmsupersets_shoulder_exercises Is Nothing Then formTracker.frmsupersets_shoulder_exercises.Hide()
        If Not formTracker.frmsupersets_calf_exercises Is Nothing Then formTracker.frmsupersets_calf_exercises.Hide()
        If Not formTracker.frmsupersets_quad_exercises Is Nothing Then formTracker.frmsupersets_quad_exercises.Hide()
        If Not formTracker.frmsupersets_Hamstring_Exercises Is Nothing Then formTracker.frmsupersets_Hamstring_Exercises.Hide()
        If Not formTracker.frmsupersets_ab_exercises Is Nothing Then formTracker.frmsupersets_ab_exercises.Hide()
        If Not formTracker.frmsupersets_Back_exercises Is Nothing Then formTracker.frmsupersets_Back_exercises.Hide()
        If Not formTracker.frmsupersets_Bicep_Exercises Is Nothing Then formTracker.frmsupersets_Bicep_Exercises.Hide()
        If Not formTracker.frmsupersets_Tricep_Exercises Is Nothing Then formTracker.frmsupersets_Tricep_Exercises.Hide()

        ' The four-day and five-day fields are hidden on their own lines, apart from the
        ' per-muscle lines around them; grouping has no effect on the result.
        If Not formTracker.frmfourday_supersets Is Nothing Then formTracker.frmfourday_supersets.Hide()
        If Not formTracker.frmfiveday_supersets Is Nothing Then formTracker.frmfiveday_supersets.Hide()

        If Not formTracker.frmsupersets_Forearm_Exercises Is Nothing Then formTracker.frmsupersets_Forearm_Exercises.Hide()

        ' The gmv group repeats the supersets pattern field by field; each line tests and hides
        ' exactly one member.
        If Not formTracker.frmgmv_chest_exercises Is Nothing Then formTracker.frmgmv_chest_exercises.Hide()
        If Not formTracker.frmhelp_gmv Is Nothing Then formTracker.frmhelp_gmv.Hide()
        If Not formTracker.frmgmv_Shoulder_exercises Is Nothing Then formTracker.frmgmv_Shoulder_exercises.Hide()
        If Not formTracker.frmgmv_calf_exercises Is Nothing Then formTracker.frmgmv_calf_exercises.Hide()
        If Not formTracker.frmgmv_quad_exercises Is Nothing Then formTracker.frmgmv_quad_exercises.Hide()
        If Not formTracker.frmgmv_Hamstring_Exercises Is Nothing Then formTracker.frmgmv_Hamstring_Exercises.Hide()
        If Not formTracker.frmgmv_ab_exercises Is Nothing Then formTracker.frmgmv_ab_exercises.Hide()
        If Not formTracker.frmgmv_Back_exercises Is Nothing Then formTracker.frmgmv_Back_exercises.Hide()
        If Not formTracker.frmgmv_Bicep_Exercises Is Nothing Then formTracker.frmgmv_Bicep_Exercises.Hide()
        If Not formTracker.frmgmv_Tricep_Exercises Is Nothing Then formTracker.frmgmv_Tricep_Exercises.Hide()

        If Not formTracker.frmfourday_gmv Is Nothing Then formTracker.frmfourday_gmv.Hide()
        If Not formTracker.frmfiveday_gmv Is Nothing Then formTracker.frmfiveday_gmv.Hide()

        If Not formTracker.frmgmv_Forearm_Exercises Is Nothing Then formTracker.frmgmv_Forearm_Exercises.Hide()

        ' These five fields are the ones MenuItem6, MenuItem12, MenuItem13, MenuItem14 and
        ' MenuItem8 assign below. If this method runs while one of them is open, it is hidden but
        ' kept, and the next menu click shows the same instance again rather than a new one.
        If Not formTracker.frmDisclaimer Is Nothing Then formTracker.frmDisclaimer.Hide()
        If Not formTracker.frmhelp_navigation Is Nothing Then formTracker.frmhelp_navigation.Hide()
        If Not formTracker.frmhelp_savingwokouts Is Nothing Then formTracker.frmhelp_savingwokouts.Hide()
        If Not formTracker.frmhelp_viewingworkouts Is Nothing Then formTracker.frmhelp_viewingworkouts.Hide()
        If Not formTracker.frmhelp_aboutpts Is Nothing Then formTracker.frmhelp_aboutpts.Hide()

        ' Each exercise field and its _Sheet field is hidden on its own guarded line, so one being
        ' Nothing does not stop the other from being hidden.
        If Not formTracker.frmTricep_bench_dips Is Nothing Then formTracker.frmTricep_bench_dips.Hide()
        If Not formTracker.frmTricep_bench_dips_Sheet Is Nothing Then formTracker.frmTricep_bench_dips_Sheet.Hide()

        ' Last pair in the list; any field added to formTracker later needs its own line here or
        ' in HideAll to be hidden at load.
        If Not formTracker.frmRope_Pulldowns Is Nothing Then formTracker.frmRope_Pulldowns.Hide()
        If Not formTracker.frmRope_Pulldowns_Sheet Is Nothing Then formTracker.frmRope_Pulldowns_Sheet.Hide()

    End Sub

    ''' <summary>
    ''' Opens the Disclaimer form, created on the first click and reused on every later click.
    ''' HideAllp2 only hides it, so a reopened disclaimer is the same instance with the state it
    ''' had.
    ''' </summary>
    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        If formTracker.frmDisclaimer Is Nothing Then formTracker.frmDisclaimer = New Disclaimer()
        formTracker.frmDisclaimer.Show()
    End Sub

    ''' <summary>
    ''' Creates help_navigation on first use and shows the stored instance afterwards; HideAllp2
    ''' hides the same field.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        If formTracker.frmhelp_navigation Is Nothing Then formTracker.frmhelp_navigation = New help_navigation()
        formTracker.frmhelp_navigation.Show()
    End Sub

    ''' <summary>
    ''' The field and type names are spelled help_savingwokouts as declared; the handler creates the
    ''' form once and then reuses it.
    ''' </summary>
    Private Sub MenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem13.Click
        If formTracker.frmhelp_savingwokouts Is Nothing Then formTracker.frmhelp_savingwokouts = New help_savingwokouts()
        formTracker.frmhelp_savingwokouts.Show()
    End Sub

    ''' <summary>
    ''' Same lazy pattern for help_viewingworkouts: built on the first click, shown from formTracker
    ''' after that.
    ''' </summary>
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        If formTracker.frmhelp_viewingworkouts Is Nothing Then formTracker.frmhelp_viewingworkouts = New help_viewingworkouts()
        formTracker.frmhelp_viewingworkouts.Show()
    End Sub

    ''' <summary>
    ''' Opens help_aboutpts through its formTracker field. As with the other handlers, Show is
    ''' non-modal, so the main window stays usable behind it.
    ''' </summary>
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        If formTracker.frmhelp_aboutpts Is Nothing Then formTracker.frmhelp_aboutpts = New help_aboutpts()
        formTracker.frmhelp_aboutpts.Show()
    End Sub
End Class
