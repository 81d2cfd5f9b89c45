''' <summary>
''' Holds one assembly-wide reference slot for each of the program's declared types, as Friend
''' fields of a Module, so any code in the same assembly can read or set them without an instance or
''' a qualifier. No field has an initializer, so every slot is Nothing until some code assigns it,
''' and readers must check for Nothing before use. Because Module members are shared, each slot
''' holds one reference at a time, and assigning a new object replaces the reference every caller
''' sees. The module has no methods, so it imposes no call order; the order in which slots are
''' filled is set by whatever code assigns them.
''' </summary>
Module formTracker

    ''' <summary>
    ''' Each slot is typed by its exact class, so it accepts only an instance of that type or a
    ''' subclass. VB name lookup ignores case, which is why a lowercase type name such as musclegain
    ''' still resolves to its type.
    ''' </summary>
    Friend frmWorkoutWizard As WorkoutWizard
    Friend frmMuscleGain As musclegain
    Friend frmshaping As shaping
    Friend frmanatomy As anatomy
    Friend frmwts As wts
    Friend frmtraininglogs As traininglogs
    Friend frmexDemos As exDemos

    ''' <summary>
    ''' Every field in this module is Friend, so it can be reached from anywhere in the assembly but
    ''' not from other assemblies.
    ''' </summary>
    Friend frmthreeday_musclegain As threeday_musclegain
    Friend frmroutine_overview As routine_overview

    Friend frmfourday_musclegain As fourday_musclegain
    Friend frmfiveday_musclegain As fiveday_musclegain
    Friend frmshaping_fullbody As shaping_fullbody
    Friend frmlower_abs As lower_abs
    Friend frmlower_body As lower_body
    Friend frmsthreeday As sthreeday
    Friend frmsfourday As sfourday
    Friend frmsfiveday As sfiveday

    ''' <summary>
    ''' Groups from here on follow a pattern: a category type such as chest_exercises, then its
    ''' per-exercise types, then a shaping_ variant. The blank lines only separate groups and mean
    ''' nothing to the compiler.
    ''' </summary>
    Friend frmchest_exercises As chest_exercises
    Friend frmshaping_chest_exercises As shaping_chest_exercises
    Friend frmdeclineBenchPress As declineBenchPress
    Friend frmflyes As flyes
    Friend frmbenchPress As benchPress
    Friend frmInclineBenchPress As InclineBenchPress

    ''' <summary>
    ''' This field is spelled with a capital S while its type starts in lowercase. Since identifiers
    ''' are case-insensitive, frmshoulder_exercises written anywhere in the assembly refers to this
    ''' same field, and a second field that differed only in case would not compile.
    ''' </summary>
    Friend frmShoulder_exercises As shoulder_exercises
    Friend frmbarbellPress As barbellPress
    Friend frmrear_dumbell_raises As rear_dumbell_raises
    Friend frmside_lat_raises As side_lat_raises
    Friend frmshaping_shoulder_exercises As shaping_shoulder_exercises

    Friend frmcalf_exercises As calf_exercises
    Friend frmStanding_Calf_Raises As Standing_Calf_Raises
    Friend frmSeated_Calf_Raises As Seated_Calf_Raises
    Friend frmshaping_calf_exercises As shaping_calf_exercises

    Friend frmquad_exercises As quad_exercises
    Friend frmSquats As Squats
    Friend frmLeg_Press As Leg_Press
    Friend frmLunges As Lunges
    Friend frmLeg_Extensions As Leg_Extensions
    Friend frmshaping_quad_exercises As shaping_quad_exercises

    Friend frmHamstring_Exercises As Hamstring_Exercises
    Friend frmLeg_Curls As Leg_Curls
    Friend frmStiff_Legged_Deadlifts As Stiff_Legged_Deadlifts
    Friend frmshapingHamstring_Exercises As shapingHamstring_Exercises

    Friend frmab_exercises As ab_exercises
    Friend frmFloor_Crunches As Floor_Crunches
    Friend frmLeg_Raises As Leg_Raises
    Friend frmshaping_ab_exercises As shaping_ab_exercises

    Friend frmBack_exercises As Back_exercises
    Friend frmMachine_Pullovers As Machine_Pullovers
    Friend frmReverse_Grip_Barbell_Rows As Reverse_Grip_Barbell_Rows
    Friend frmSeated_Cable_Rows As Seated_Cable_Rows
    Friend frmChins As Chins
    Friend frmshaping_Back_exercises As shaping_Back_exercises

    Friend frmBicep_Exercises As Bicep_Exercises
    Friend frmStanding_Barbell_Curls As Standing_Barbell_Curls
    Friend frmSeated_Dumbbell_Curls As Seated_Dumbbell_Curls
    Friend frmshaping_Bicep_Exercises As shaping_Bicep_Exercises

    Friend frmTricep_Exercises As Tricep_Exercises
    Friend frmCable_Pull_Downs As Cable_Pull_Downs
    Friend frmBarbell_Extensions As Barbell_Extensions
    Friend frmshaping_Tricep_Exercises As shaping_Tricep_Exercises

    Friend frmForearm_Exercises As Forearm_Exercises
    Friend frmWrist_Curls As Wrist_Curls
    Friend frmHammer_Curls As Hammer_Curls
    Friend frmShaping_Forearm_Exercises As Shaping_Forearm_Exercises

    Friend frmshaping_thigh_exercises As shaping_thigh_exercises
    Friend frmCable_Abductors As Cable_Abductors
    Friend frmCable_Adductors As Cable_Adductors

    ''' <summary>
    ''' Names ending in _all are separate slots from the shorter category names above. For example,
    ''' frmshoulder_exercises_all and frmShoulder_exercises are distinct fields, and each stays
    ''' Nothing until it is set on its own.
    ''' </summary>
    Friend frmshoulder_exercises_all As shoulder_exercises_all
    Friend frmDumbbell_Presses As Dumbbell_Presses
    Friend frmFront_Dumbbell_Raises As Front_Dumbbell_Raises

    Friend frmbicep_exercises_all As bicep_exercises_all
    Friend frmDumbbell_Concentration_Curls As Dumbbell_Concentration_Curls
    Friend frmLying_Dumbbell_Curls As Lying_Dumbbell_Curls
    Friend frmPreacher_Curls As Preacher_Curls

    Friend frmForearm_Exercises_All As Forearm_Exercises_All
    Friend frmReverse_Preacher_Curls As Reverse_Preacher_Curls
    Friend frmDumbbell_Wrist_Curls As Dumbbell_Wrist_Curls

    Friend frmcalf_exercises_all As calf_exercises_all
    Friend frmOne_leg_Dumbbell_Calf_Raises As One_leg_Dumbbell_Calf_Raises

    Friend frmchest_exercises_all As chest_exercises_all
    Friend frmCable_Crossovers As Cable_Crossovers
    ''' <summary>
    ''' The second-page suffix is spelled two ways in this module: _p2 here, and p2 with no
    ''' underscore in ab_exercises_allp2, quad_exercises_allp2 and others. A new pair must copy the
    ''' exact spelling of its type.
    ''' </summary>
    Friend frmchest_exercises_all_p2 As chest_exercises_all_p2
    Friend frmChest_Dips As Chest_Dips
    Friend frmDumbbell_Bench_Press As Dumbbell_Bench_Press
    Friend frmSmith_Bench_Press As Smith_Bench_Press
    Friend frmIncline_Dumbbell_Bench_Press As Incline_Dumbbell_Bench_Press
    Friend frmSmith_Incline_Bench_Press As Smith_Incline_Bench_Press

    Friend frmab_exercises_all As ab_exercises_all
    Friend frmVertical_Leg_Raises As Vertical_Leg_Raises
    Friend frmRope_Crunches As Rope_Crunches
    Friend frmSeated_Leg_Tucks As Seated_Leg_Tucks
    Friend frmab_exercises_allp2 As ab_exercises_allp2
    Friend frmBent_Knee_Leg_Raises As Bent_Knee_Leg_Raises
    Friend frmReverse_Crunches As Reverse_Crunches
    Friend frmSide_Leg_Raises As Side_Leg_Raises
    Friend frmBent_Knee_Side_Leg_Raises As Bent_Knee_Side_Leg_Raises
    Friend frmTwisting_Floor_Crunches As Twisting_Floor_Crunches

    Friend frmquad_exercises_all As quad_exercises_all
    Friend frmSmith_Squats As Smith_Squats
    Friend frmDumbbell_Squats As Dumbbell_Squats
    Friend frmFront_Squats As Front_Squats
    Friend frmHack_Squats As Hack_Squats
    Friend frmquad_exercises_allp2 As quad_exercises_allp2

    Friend frmTraps_Exercises_All As Traps_Exercises_All
    Friend frmBarbell_Upright_Rows As Barbell_Upright_Rows
    Friend frmDumbbell_Upright_Rows As Dumbbell_Upright_Rows
    Friend frmBarbell_Shrugs As Barbell_Shrugs
    Friend frmSmith_Shrugs As Smith_Shrugs
    Friend frmDumbbell_Shrugs As Dumbbell_Shrugs
    Friend frmSmith_Upright_Rows As Smith_Upright_Rows
    Friend frmTraps_Exercises_Allp2 As Traps_Exercises_Allp2
    Friend frmshoulder_exercises_allp2 As shoulder_exercises_allp2

    Friend frmLying_Side_Lateral_Raises As Lying_Side_Lateral_Raises
    Friend frmReverse_Dumbbell_Lateral_Raises As Reverse_Dumbbell_Lateral_Raises

    Friend frmMidback_Exercises_All As Midback_Exercises_All
    Friend frmBent_Over_Barbell_Rows As Bent_Over_Barbell_Rows
    Friend frmT_Bar_Rows As T_Bar_Rows

    Friend frmLat_Exercises_All As Lat_Exercises_All
    Friend frmWide_Grip_Chins As Wide_Grip_Chins
    Friend frmClose_Grip_Chins As Close_Grip_Chins
    Friend frmOne_Arm_Dumbbell_Rows As One_Arm_Dumbbell_Rows

    Friend frmOuter_Thigh_Exercises_All As Outer_Thigh_Exercises_All
    Friend frmInner_Thigh_Exercises_All As Inner_Thigh_Exercises_All

    ''' <summary>
    ''' This field's name has Hamstrings with an s, while its type is Hamstring_Exercises_All
    ''' without one. Code must use the field spelling frmHamstrings_Exercises_All, and
    ''' frmHamstring_Exercises, with no _All, is a different slot of a different type.
    ''' </summary>
    Friend frmHamstrings_Exercises_All As Hamstring_Exercises_All
    Friend frmStanding_Leg_Curls As Standing_Leg_Curls
    Friend frmDumbbell_Leg_Curls As Dumbbell_Leg_Curls
    Friend frmDumbbell_Stiff_Legged_Deadlifts As Dumbbell_Stiff_Legged_Deadlifts

    Friend frmLower_Back_Exercises_All As Lower_Back_Exercises_All
    Friend frmDeadlifts As Deadlifts
    Friend frmGood_Mornings As Good_Mornings
    Friend frmHyperextensions As Hyperextensions

    Friend frmTricep_Exercises_All As Tricep_Exercises_All
    Friend frmDumbbell_Extensions As Dumbbell_Extensions

    Friend frmGlute_Exercises_All As Glute_Exercises_All
    Friend frmBench_Kickbacks As Bench_Kickbacks
    Friend frmRear_Leg_Scissors As Rear_Leg_Scissors

    ''' <summary>
    ''' Types ending in _Sheet get their own slots, separate from the exercise slots declared
    ''' earlier; frmBench_Press_Sheet, for instance, sits apart from frmbenchPress. Setting one
    ''' leaves the other as it was.
    ''' </summary>
    Friend frmBench_Press_Sheet As Bench_Press_Sheet
    Friend frmIncline_Bench_Press_Sheet As Incline_Bench_Press_Sheet
    Friend frmDumbbell_Flyes_Sheet As Dumbbell_Flyes_Sheet
    Friend frmDecline_Bench_Press_Sheet As Decline_Bench_Press_Sheet

    ''' <summary>
    ''' These slots sit inside the _Sheet run but do not follow its naming. Their types, such as
    ''' Faqs and the journal_ family, have no exercise counterpart in this module.
    ''' </summary>
    Friend frmGetting_Started As Getting_Started
    Friend frmFaqs As Faqs
    Friend frmSaving_and_Viewing_Workouts As Saving_and_Viewing_Workouts
    Friend frmCable_Crossovers_Sheet As Cable_Crossovers_Sheet
    Friend frmjournal_dates As journal_dates
    Friend frmjournal_exercises As journal_exercises
    Friend frmjournal_erase_entry As journal_erase_entry
    Friend frmjournal_erase_exercise As journal_erase_exercise
    Friend frmjournal_addnotes As journal_addnotes
    Friend frmjournal_viewnotes As journal_viewnotes
    Friend frmChest_Dips_Sheet As Chest_Dips_Sheet
    Friend frmDumbbell_Bench_Press_Sheet As Dumbbell_Bench_Press_Sheet
    Friend frmIncline_Dumbbell_Bench_Press_Sheet As Incline_Dumbbell_Bench_Press_Sheet
    Friend frmSmith_Bench_Press_Sheet As Smith_Bench_Press_Sheet
    Friend frmSmith_Incline_Bench_Press_Sheet As Smith_Incline_Bench_Press_Sheet
    Friend frmFloor_Crunches_Sheet As Floor_Crunches_Sheet

    Friend frmRope_Crunches_Sheet As Rope_Crunches_Sheet
    Friend frmLying_Leg_Raises_Sheet As Lying_Leg_Raises_Sheet
    Friend frmVertical_Leg_Raises_Sheet As Vertical_Leg_Raises_Sheet
    Friend frmSeated_Leg_Tucks_Sheet As Seated_Leg_Tucks_Sheet
    Friend frmBent_Knee_Leg_Raises_Sheet As Bent_Knee_Leg_Raises_Sheet
    Friend frmReverse_Crunches_Sheet As Reverse_Crunches_Sheet
    Friend frmSide_Leg_Raises_Sheet As Side_Leg_Raises_Sheet
    Friend frmBent_Knee_Side_Leg_Raises_Sheet As Bent_Knee_Side_Leg_Raises_Sheet
    Friend frmTwisting_Floor_Crunches_Sheet As Twisting_Floor_Crunches_Sheet

    ''' <summary>
    ''' The squat, press and lunge sheet slots repeat the stems of the exercise slots declared
    ''' above, with _Sheet appended. The exercise and sheet slots stay independent, so filling one
    ''' never fills the other.
    ''' </summary>
    Friend frmSquats_Sheet As Squats_Sheet
    Friend frmSmith_Squats_Sheet As Smith_Squats_Sheet
    Friend frmDumbbell_Squats_Sheet As Dumbbell_Squats_Sheet
    Friend frmFront_Squats_Sheet As Front_Squats_Sheet
    Friend frmHack_Squats_Sheet As Hack_Squats_Sheet
    Friend frmLeg_Press_Sheet As Leg_Press_Sheet
    Friend frmLunges_Sheet As Lunges_Sheet
    Friend frmLeg_Extensions_Sheet As Leg_Extensions_Sheet

    Friend frmBarbell_Press_Sheet As Barbell_Press_Sheet
    Friend frmRear_Dumbbell_Raises_Sheet As Rear_Dumbbell_Raises_Sheet
    Friend frmSide_Dumbbell_Raises_Sheet As Side_Dumbbell_Raises_Sheet
    Friend frmDumbbell_Presses_Sheet As Dumbbell_Presses_Sheet
    Friend frmFront_Dumbbell_Raises_Sheet As Front_Dumbbell_Raises_Sheet
    Friend frmLying_Side_Lateral_Raises_Sheet As Lying_Side_Lateral_Raises_Sheet
    Friend frmReverse_Dumbbell_Lateral_Raises_Sheet As Reverse_Dumbbell_Lateral_Raises_Sheet

    Friend frmStanding_Barbell_Curls_Sheet As Standing_Barbell_Curls_Sheet
    Friend frmSeated_Dumbbell_Curls_Sheet As Seated_Dumbbell_Curls_Sheet
    Friend frmDumbbell_Concentration_Curls_Sheet As Dumbbell_Concentration_Curls_Sheet
    Friend frmLying_Dumbbell_Curls_Sheet As Lying_Dumbbell_Curls_Sheet
    Friend frmPreacher_Curls_Sheet As Preacher_Curls_Sheet
    Friend frmBarbell_Wrist_Curls_Sheet As Barbell_Wrist_Curls_Sheet
    Friend frmDumbbell_Wrist_Curls_Sheet As Dumbbell_Wrist_Curls_Sheet
    Friend frmHammer_Curls_Sheet As Hammer_Curls_Sheet
    Friend frmReverse_Preacher_Curls_Sheet As Reverse_Preacher_Curls_Sheet

    ''' <summary>
    ''' The calf sheet slots include One_leg_Dumbbell_Calf_Raises_Sheet, with a lowercase l in leg
    ''' matching its type. VB ignores that case difference, so any casing written in code still
    ''' binds here.
    ''' </summary>
    Friend frmStanding_Calf_Raises_Sheet As Standing_Calf_Raises_Sheet
    Friend frmSeated_Calf_Raises_Sheet As Seated_Calf_Raises_Sheet
    Friend frmOne_leg_Dumbbell_Calf_Raises_Sheet As One_leg_Dumbbell_Calf_Raises_Sheet

    Friend frmBarbell_Upright_Rows_Sheet As Barbell_Upright_Rows_Sheet
    Friend frmSmith_Upright_Rows_Sheet As Smith_Upright_Rows_Sheet
    Friend frmDumbbell_Upright_Rows_Sheet As Dumbbell_Upright_Rows_Sheet
    Friend frmBarbell_Shrugs_Sheet As Barbell_Shrugs_Sheet
    Friend frmSmith_Shrugs_Sheet As Smith_Shrugs_Sheet
    Friend frmDumbbell_Shrugs_Sheet As Dumbbell_Shrugs_Sheet
    Friend frmReverse_Grip_Pull_Downs_Sheet As Reverse_Grip_Pull_Downs_Sheet

    Friend frmBarbell_Extensions_Sheet As Barbell_Extensions_Sheet
    Friend frmDumbbell_Extensions_Sheet As Dumbbell_Extensions_Sheet

    ''' <summary>
    ''' The type is Bench_Kickbacks_Sheets, plural, unlike every other _Sheet type in the module,
    ''' and the field repeats that plural, so references must use frmBench_Kickbacks_Sheets.
    ''' </summary>
    Friend frmBench_Kickbacks_Sheets As Bench_Kickbacks_Sheets
    Friend frmRear_Leg_Scissors_Sheet As Rear_Leg_Scissors_Sheet

    Friend frmCable_Adductors_Sheet As Cable_Adductors_Sheet

    Friend frmSeated_Cable_Rows_Sheet As Seated_Cable_Rows_Sheet
    Friend frmBent_Over_Barbell_Rows_Sheet As Bent_Over_Barbell_Rows_Sheet
    Friend frmT_Bar_Rows_Sheet As T_Bar_Rows_Sheet

    Friend frmChins_Sheet As Chins_Sheet
    Friend frmWide_Grip_Chins_Sheet As Wide_Grip_Chins_Sheet
    Friend frmClose_Grip_Chins_Sheet As Close_Grip_Chins_Sheet
    Friend frmReverse_Grip_Barbell_Rows_Sheet As Reverse_Grip_Barbell_Rows_Sheet
    Friend frmOne_Arm_Dumbbell_Rows_Sheet As One_Arm_Dumbbell_Rows_Sheet

    Friend frmDeadlifts_Sheet As Deadlifts_Sheet
    Friend frmGood_Mornings_Sheet As Good_Mornings_Sheet
    Friend frmHyperextensions_Sheet As Hyperextensions_Sheet

    Friend frmCable_Abductors_Sheet As Cable_Abductors_Sheet
    Friend frmLeg_Curls_Sheet As Leg_Curls_Sheet
    Friend frmStanding_Leg_Curls_Sheet As Standing_Leg_Curls_Sheet
    Friend frmDumbbell_Leg_Curls_Sheet As Dumbbell_Leg_Curls_Sheet
    Friend frmStiff_Legged_Deadlifts_Sheet As Stiff_Legged_Deadlifts_Sheet
    Friend frmDumbbell_Stiff_Legged_Deadlifts_Sheet As Dumbbell_Stiff_Legged_Deadlifts_Sheet
    Friend frmMachine_Pullovers_Sheet As Machine_Pullovers_Sheet

    ''' <summary>
    ''' The bicep and lat second-page types, the dumbbell preacher curl and pullover types, and
    ''' their sheets are declared here rather than with their muscle groups above. Placement has no
    ''' effect, because declaration order does not matter when module fields are resolved.
    ''' </summary>
    Friend frmbicep_exercises_all_p2 As bicep_exercises_all_p2
    Friend frmDumbbell_Preacher_Curls_Sheet As Dumbbell_Preacher_Curls_Sheet
    Friend frmDumbbell_Preacher_Curls As Dumbbell_Preacher_Curls
    Friend frmLat_Exercises_Allp2 As Lat_Exercises_Allp2
    Friend frmDumbbell_Pullovers As Dumbbell_Pullovers
    Friend frmDumbbell_Pullovers_Sheet As Dumbbell_Pullovers_Sheet

    ''' <summary>
    ''' Two parallel families start here, supersets_ and gmv_. Each has its own per-muscle,
    ''' fourday_, fiveday_ and help_ slots, alongside the frmGermanVolumeTraining and frmSupersets
    ''' slots. frmgmv_Shoulder_exercises is capitalised unlike its neighbours, which affects only
    ''' how it reads, since VB ignores case.
    ''' </summary>
    Friend frmGermanVolumeTraining As GermanVolumeTraining
    Friend frmSupersets As Supersets
    Friend frmsupersets_chest_exercises As supersets_chest_exercises
    Friend frmhelp_supersets As help_supersets
    Friend frmsupersets_shoulder_exercises As supersets_shoulder_exercises
    Friend frmsupersets_calf_exercises As supersets_calf_exercises
    Friend frmsupersets_quad_exercises As supersets_quad_exercises
    Friend frmsupersets_Hamstring_Exercises As supersets_Hamstring_Exercises
    Friend frmsupersets_ab_exercises As supersets_ab_exercises
    Friend frmsupersets_Back_exercises As supersets_Back_exercises
    Friend frmsupersets_Bicep_Exercises As supersets_Bicep_Exercises
    Friend frmsupersets_Tricep_Exercises As supersets_Tricep_Exercises
    Friend frmfourday_supersets As fourday_supersets
    Friend frmfiveday_supersets As fiveday_supersets
    Friend frmsupersets_Forearm_Exercises As supersets_Forearm_Exercises
    Friend frmgmv_chest_exercises As gmv_chest_exercises
    Friend frmhelp_gmv As help_gmv
    Friend frmgmv_Shoulder_exercises As gmv_Shoulder_exercises
    Friend frmgmv_calf_exercises As gmv_calf_exercises
    Friend frmgmv_quad_exercises As gmv_quad_exercises
    Friend frmgmv_Hamstring_Exercises As gmv_Hamstring_Exercises
    Friend frmgmv_ab_exercises As gmv_ab_exercises
    Friend frmgmv_Back_exercises As gmv_Back_exercises
    Friend frmgmv_Bicep_Exercises As gmv_Bicep_Exercises
    Friend frmgmv_Tricep_Exercises As gmv_Tricep_Exercises
    Friend frmfourday_gmv As fourday_gmv
    Friend frmfiveday_gmv As fiveday_gmv
    Friend frmgmv_Forearm_Exercises As gmv_Forearm_Exercises
    ''' <summary>
    ''' frmDisclaimer and the help_ slots that follow each hold a single reference like every other
    ''' field. Storing a new instance here drops the module's reference to the previous one, which
    ''' stays alive only if something else still refers to it.
    ''' </summary>
    Friend frmDisclaimer As Disclaimer
    Friend frmhelp_navigation As help_navigation
    Friend frmhelp_savingwokouts As help_savingwokouts
    Friend frmhelp_viewingworkouts As help_viewingworkouts
    Friend frmhelp_aboutpts As help_aboutpts

    ''' <summary>
    ''' Because every field is shared module state, adding a slot for a new type takes only a
    ''' declaration here. With no initializer it starts as Nothing, the same as the slots above.
    ''' </summary>
    Friend frmTricep_bench_dips As Tricep_bench_dips
    Friend frmTricep_bench_dips_Sheet As Tricep_bench_dips_Sheet
    Friend frmRope_Pulldowns As Rope_Pulldowns
    Friend frmRope_Pulldowns_Sheet As Rope_Pulldowns_Sheet

End Module
