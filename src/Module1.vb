''' <summary>
''' Declared without an access modifier, so the module is Friend. Its Public members are visible
''' across this assembly but not to other assemblies. Module members are in scope without
''' qualification throughout the DrariNix namespace, so names declared here are found before
''' same-named members of imported namespaces. Writing Module1.path or Module1.print picks these
''' explicitly, and a fully qualified name such as System.IO.Path reaches the other one.
''' </summary>
Module Module1

    ''' <summary>
    ''' Module fields live for the whole run and are shared by every caller in the assembly. Both
    ''' start at 0 until some code assigns them. A scale factor computed as a current size divided
    ''' by either one before then is a Single division by zero, which yields Infinity or NaN instead
    ''' of throwing. Such a ratio has to be guarded with a check, because no exception will be
    ''' raised to catch.
    ''' </summary>
    Public m_FormWid As Single, m_FormHgt As Single
    ''' <summary>
    ''' The bound 20 is the last index, not a count, so the array holds 21 entries numbered 0 to 20,
    ''' and index 21 raises IndexOutOfRangeException. It is allocated when the module is first
    ''' touched, and each entry starts with all five fields at 0. The element type is a structure,
    ''' so assigning m_ControlPositions(i).Left writes into the array itself. Copying an element to
    ''' a local and changing the local leaves the stored entry unchanged.
    ''' </summary>
    Public m_ControlPositions(20) As ControlPositionType

    ''' <summary>
    ''' Integer constant usable as a buffer length. A Visual Basic array bound names the last index,
    ''' so ReDim b(LIntBuff) gives 101 elements and ReDim b(LIntBuff - 1) gives 100. Whichever form
    ''' is chosen must match the loops that walk the buffer, or the last element is skipped or
    ''' overrun.
    ''' </summary>
    Public Const LIntBuff As Integer = 100
    ''' <summary>
    ''' Holds the same value as LIntBuff but is a separate constant. Changing one therefore leaves
    ''' any length tied to the other unchanged.
    ''' </summary>
    Public Const LDblBuff As Integer = 100
    ''' <summary>
    ''' Wraps one array so it can be held in a field, passed and returned as a single value. Arrays
    ''' are reference types, so copying an IntBuff copies only the reference in b. Two copies share
    ''' the same elements, and a write through one is seen through the other.
    ''' </summary>
    Public Structure IntBuff
        ''' <summary>
        ''' Elements are Long, 64-bit signed integers. The field is declared without a size, so b is
        ''' Nothing in a new IntBuff. It must be given storage with ReDim or an array assignment
        ''' before indexing or reading b.Length; otherwise a NullReferenceException results. It is
        ''' marshalled to hapi.dll as LIntBuff elements held inline, so give it that many,
        ''' ReDim b(LIntBuff - 1), before passing it.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=LIntBuff)> Dim b() As Long
    End Structure
    ''' <summary>
    ''' Floating-point counterpart of IntBuff with the same value semantics: copying the structure
    ''' shares the underlying array rather than duplicating it.
    ''' </summary>
    Public Structure DblBuff
        ''' <summary>
        ''' As with IntBuff, b starts as Nothing and must be allocated before the first read or
        ''' write. Once allocated, the elements are 0.0. ReDim Preserve keeps existing values when
        ''' the array grows, while a plain ReDim discards them. It is marshalled as LDblBuff elements
        ''' held inline, so give it that many before passing it.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=LDblBuff)> Dim b() As Double
    End Structure

    ''' <summary>
    ''' Opens a run of identifier constants whose value rises by exactly one per line, from 24576
    ''' here to 25179 at zoom_icon_step, 604 values in all, with the names largely in alphabetical
    ''' order. Every value must stay distinct. An entry's position is its value minus 24576; for
    ''' example atom_count is 24616, 40 places in. The &amp; suffix makes each literal a Long, so
    ''' using one where an Integer is expected is a narrowing conversion that needs CInt under
    ''' Option Strict On.
    ''' </summary>
    Public Const abinitio_buffer_size As Long = 24576&
    Public Const abinitio_calculate_gradient As Long = 24577&
    Public Const abinitio_cutoff As Long = 24578&
    Public Const abinitio_d_orbitals As Long = 24579&
    Public Const abinitio_direct_scf As Long = 24580&
    Public Const abinitio_f_orbitals As Long = 24581&
    Public Const abinitio_integral_format As Long = 24582&
    Public Const abinitio_integral_path As Long = 24583&
    Public Const abinitio_mo_initial_guess As Long = 24584&
    Public Const abinitio_mp2_correlation_energy As Long = 24585&
    Public Const abinitio_mp2_frozen_core As Long = 24586&
    Public Const abinitio_scf_convergence As Long = 24587&
    Public Const abinitio_use_ghost_atoms As Long = 24588&
    ''' <summary>
    ''' accelerate_scf_convergence is 24589, 13 after abinitio_buffer_size. Inserting a new name at
    ''' its alphabetical spot would shift every later value up by one. Any number already recorded
    ''' for a later name would then refer to a different entry, so additions must leave existing
    ''' values fixed.
    ''' </summary>
    Public Const accelerate_scf_convergence As Long = 24589&
    Public Const add_amino_acid As Long = 24590&
    Public Const add_nucleic_acid As Long = 24591&
    Public Const align_molecule As Long = 24592&
    Public Const align_viewer As Long = 24593&
    Public Const allow_ions As Long = 24594&
    Public Const alpha_orbital_occupancy As Long = 24595&
    Public Const alpha_scf_eigenvector As Long = 24596&
    Public Const amino_alpha_helix As Long = 24597&
    Public Const amino_beta_sheet As Long = 24598&
    Public Const amino_isomer As Long = 24599&
    Public Const amino_omega As Long = 24600&
    Public Const amino_phi As Long = 24601&
    Public Const amino_psi As Long = 24602&
    Public Const animate_vibrations As Long = 24603&
    Public Const annotation_color As Long = 24604&
    Public Const annotation_filled As Long = 24605&
    Public Const annotation_layer_hidden As Long = 24606&
    Public Const annotation_layer_in_front As Long = 24607&
    Public Const append_dynamics_average As Long = 24608&
    Public Const append_dynamics_graph As Long = 24609&
    Public Const append_omsgs_to_file As Long = 24610&
    Public Const apply_dots As Long = 24611&
    Public Const assign_basisset As Long = 24612&
    Public Const atom_basisset As Long = 24613&
    Public Const atom_charge As Long = 24614&
    Public Const atom_color As Long = 24615&
    ''' <summary>
    ''' Constants are substituted at compile time, so every use of atom_count in this assembly
    ''' compiles to the literal 24616. Changing a value here takes effect only after a rebuild.
    ''' </summary>
    Public Const atom_count As Long = 24616&
    Public Const atom_extra_basisset As Long = 24617&
    Public Const atom_info As Long = 24618&
    Public Const atom_label_text As Long = 24619&
    Public Const atom_labels As Long = 24620&
    Public Const atom_mass As Long = 24621&
    Public Const atom_name As Long = 24622&
    Public Const atom_spin_density_at_nucleus As Long = 24623&
    Public Const atom_spin_population As Long = 24624&
    Public Const atom_type As Long = 24625&
    Public Const atomic_number As Long = 24626&
    Public Const atomic_symbol As Long = 24627&
    Public Const auxilliary_basis As Long = 24628&
    Public Const back_clip As Long = 24629&
    Public Const backend_active As Long = 24630&
    Public Const backend_communications As Long = 24631&
    Public Const backend_host_name As Long = 24632&
    Public Const backend_process_count As Long = 24633&
    Public Const backend_user_id As Long = 24634&
    Public Const backend_user_password As Long = 24635&
    Public Const balls_highlighted As Long = 24636&
    Public Const balls_radius_ratio As Long = 24637&
    Public Const balls_shaded As Long = 24638&
    Public Const basisset_count As Long = 24639&
    Public Const batch_index As Long = 24640&
    Public Const bend_energy As Long = 24641&
    Public Const beta_orbital_occupancy As Long = 24642&
    Public Const beta_scf_eigenvector As Long = 24643&
    Public Const beta_sheet_color As Long = 24644&
    Public Const beta_turn_color As Long = 24645&
    Public Const bond_color As Long = 24646&
    Public Const bond_spacing_display_ratio As Long = 24647&
    Public Const builder_enforces_stereo As Long = 24648&
    Public Const calculation_method As Long = 24649&
    Public Const calculation_type As Long = 24650&
    Public Const cancel_menu As Long = 24651&
    Public Const cancel_notify As Long = 24652&
    Public Const change_stereochem As Long = 24653&
    Public Const change_user_menuitem As Long = 24654&
    Public Const chirality As Long = 24655&
    Public Const ci_criterion As Long = 24656&
    Public Const ci_excitation_energy As Long = 24657&
    Public Const ci_occupied_orbitals As Long = 24658&
    Public Const ci_state_to_optimize As Long = 24659&
    Public Const ci_unoccupied_orbitals As Long = 24660&
    Public Const clip_cursor As Long = 24661&
    Public Const clip_icon_step As Long = 24662&
    Public Const color_element As Long = 24663&
    Public Const color_secondary_selection As Long = 24664&
    Public Const color_selection As Long = 24665&
    Public Const compile_script_file As Long = 24666&
    Public Const compute_mode As Long = 24667&
    Public Const compute_units As Long = 24668&
    Public Const configuration As Long = 24669&
    Public Const configuration_interaction As Long = 24670&
    Public Const connectivity_in_pdb_file As Long = 24671&
    Public Const constrain_annotation_line As Long = 24672&
    Public Const constrain_bond_angle As Long = 24673&
    Public Const constrain_bond_down As Long = 24674&
    Public Const constrain_bond_length As Long = 24675&
    Public Const constrain_bond_torsion As Long = 24676&
    Public Const constrain_bond_up As Long = 24677&
    Public Const constrain_change_stereo As Long = 24678&
    Public Const constrain_drawing As Long = 24679&
    Public Const constrain_fix_stereo As Long = 24680&
    Public Const constrain_geometry As Long = 24681&
    Public Const coordinates As Long = 24682&
    Public Const coordination As Long = 24683&
    Public Const correlation_functional As Long = 24684&
    Public Const cpk_max_double_buffer_atoms As Long = 24685&
    Public Const create_atom As Long = 24686&
    Public Const current_file_name As Long = 24687&
    Public Const custom_title As Long = 24688&
    Public Const cutoff_inner_radius As Long = 24689&
    Public Const cutoff_outer_radius As Long = 24690&
    Public Const cutoff_type As Long = 24691&
    Public Const cycle_atom_stereo As Long = 24692&
    Public Const cycle_bond_stereo As Long = 24693&
    Public Const cylinders_color_by_element As Long = 24694&
    Public Const cylinders_width_ratio As Long = 24695&
    Public Const d_orbitals_on_second_row As Long = 24696&
    ''' <summary>
    ''' declare_float, declare_integer and declare_string take the adjacent values 24697 to 24699. A
    ''' test written as a range over such neighbours relies on that contiguity, which holds only
    ''' while nothing is inserted between them.
    ''' </summary>
    Public Const declare_float As Long = 24697&
    Public Const declare_integer As Long = 24698&
    Public Const declare_string As Long = 24699&
    Public Const default_element As Long = 24700&
    Public Const delay_update As Long = 24701&
    Public Const delete_atom As Long = 24702&
    Public Const delete_file As Long = 24703&
    Public Const delete_named_selection As Long = 24704&
    Public Const delete_selected_atoms As Long = 24705&
    Public Const dipole_moment As Long = 24706&
    Public Const dipole_moment_components As Long = 24707&
    Public Const do_langevin_dynamics As Long = 24708&
    Public Const do_molecular_dynamics As Long = 24709&
    Public Const do_monte_carlo As Long = 24710&
    Public Const do_optimization As Long = 24711&
    Public Const do_qm_calculation As Long = 24712&
    Public Const do_qm_graph As Long = 24713&
    Public Const do_qm_isosurface As Long = 24714&
    Public Const do_rate_constant As Long = 24715&
    Public Const do_single_point As Long = 24716&
    Public Const do_single_point_ci As Long = 24717&
    Public Const do_transition_state As Long = 24718&
    Public Const do_ts_search As Long = 24719&
    Public Const do_vibrational_analysis As Long = 24720&
    Public Const dont_show_atom_structure As Long = 24721&
    Public Const dot_surface_angle As Long = 24722&
    Public Const double_buffered_display As Long = 24723&
    Public Const dynamics_average_period As Long = 24724&
    Public Const dynamics_bath_relaxation_time As Long = 24725&
    Public Const dynamics_collection_period As Long = 24726&
    Public Const dynamics_constant_temp As Long = 24727&
    Public Const dynamics_cool_time As Long = 24728&
    Public Const dynamics_final_temp As Long = 24729&
    Public Const dynamics_friction_coefficient As Long = 24730&
    Public Const dynamics_heat_time As Long = 24731&
    Public Const dynamics_info_elapsed_time As Long = 24732&
    Public Const dynamics_info_kinetic_energy As Long = 24733&
    Public Const dynamics_info_last_update As Long = 24734&
    Public Const dynamics_info_potential_energy As Long = 24735&
    Public Const dynamics_info_temperature As Long = 24736&
    Public Const dynamics_info_total_energy As Long = 24737&
    Public Const dynamics_playback As Long = 24738&
    Public Const dynamics_playback_end As Long = 24739&
    Public Const dynamics_playback_period As Long = 24740&
    Public Const dynamics_playback_start As Long = 24741&
    Public Const dynamics_restart As Long = 24742&
    Public Const dynamics_run_time As Long = 24743&
    Public Const dynamics_seed As Long = 24744&
    Public Const dynamics_simulation_temp As Long = 24745&
    Public Const dynamics_snapshot_filename As Long = 24746&
    Public Const dynamics_snapshot_period As Long = 24747&
    Public Const dynamics_starting_temp As Long = 24748&
    Public Const dynamics_temp_step As Long = 24749&
    Public Const dynamics_time_step As Long = 24750&
    Public Const electron_energy As Long = 24751&
    Public Const electron_kinetic_energy As Long = 24752&
    Public Const electron_potential_energy As Long = 24753&
    Public Const electronic_energy_at_zero As Long = 24754&
    ''' <summary>
    ''' HCerror continues the same sequence at 24576 + 179 = 24755, between
    ''' electronic_energy_at_zero and errors_are_not_omsgs. Its value fits the run even though its
    ''' name breaks the alphabetical order around it.
    ''' </summary>
    Public Const HCerror As Long = 24755&
    Public Const errors_are_not_omsgs As Long = 24756&
    Public Const errors_are_omsgs As Long = 24757&
    Public Const estatic_energy As Long = 24758&
    Public Const exchange_functional As Long = 24759&
    Public Const excited_state As Long = 24760&
    Public Const execute_client As Long = 24761&
    Public Const execute_hyperchem_client As Long = 24762&
    Public Const execute_string As Long = 24763&
    Public Const exit_script As Long = 24764&
    Public Const explicit_hydrogens As Long = 24765&
    Public Const export_dipole As Long = 24766&
    Public Const export_hin As Long = 24767&
    Public Const export_ir As Long = 24768&
    Public Const export_orbitals As Long = 24769&
    Public Const export_property_file As Long = 24770&
    Public Const export_rot As Long = 24771&
    Public Const export_thermo As Long = 24772&
    Public Const export_uv As Long = 24773&
    Public Const extrapolate_scf_convergence As Long = 24774&
    Public Const factory_settings As Long = 24775&
    Public Const field_direction As Long = 24776&
    Public Const field_strength As Long = 24777&
    Public Const file_diff_message As Long = 24778&
    Public Const file_format As Long = 24779&
    Public Const file_needs_saved As Long = 24780&
    Public Const formal_charge As Long = 24781&
    Public Const front_clip As Long = 24782&
    Public Const global_inhibit_redisplay As Long = 24783&
    ''' <summary>
    ''' gradient_x, gradient_y and gradient_z are consecutive, so 24784 + k for k = 0, 1, 2 selects
    ''' the x, y or z entry, and gradients follows at 24787.
    ''' </summary>
    Public Const gradient_x As Long = 24784&
    Public Const gradient_y As Long = 24785&
    Public Const gradient_z As Long = 24786&
    Public Const gradients As Long = 24787&
    Public Const graph_beta As Long = 24788&
    Public Const graph_contour_increment As Long = 24789&
    Public Const graph_contour_increment_other As Long = 24790&
    Public Const graph_contour_levels As Long = 24791&
    Public Const graph_contour_start As Long = 24792&
    Public Const graph_contour_start_other As Long = 24793&
    Public Const graph_data_row As Long = 24794&
    Public Const graph_data_type As Long = 24795&
    Public Const graph_horizontal_grid_size As Long = 24796&
    Public Const graph_orbital_offset As Long = 24797&
    Public Const graph_orbital_selection_type As Long = 24798&
    Public Const graph_plane_offset As Long = 24799&
    Public Const graph_vertical_grid_size As Long = 24800&
    Public Const grid_max_value As Long = 24801&
    Public Const grid_min_value As Long = 24802&
    Public Const hbond_energy As Long = 24803&
    Public Const heat_of_formation As Long = 24804&
    Public Const helix_color As Long = 24805&
    Public Const help As Long = 24806&
    Public Const hide_dots As Long = 24807&
    Public Const hide_errors As Long = 24808&
    Public Const hide_messages As Long = 24809&
    Public Const hide_toolbar As Long = 24810&
    Public Const hide_warnings As Long = 24811&
    Public Const huckel_constant As Long = 24812&
    Public Const huckel_scaling_factor As Long = 24813&
    Public Const huckel_weighted As Long = 24814&
    Public Const hydrogens_in_pdb_file As Long = 24815&
    Public Const ignore_script_errors As Long = 24816&
    Public Const image_color As Long = 24817&
    Public Const image_destination_clipboard As Long = 24818&
    Public Const image_destination_file As Long = 24819&
    Public Const image_destination_filename As Long = 24820&
    Public Const image_file_bitmap As Long = 24821&
    Public Const image_file_bitmap_r_g_b As Long = 24822&
    Public Const image_file_metafile As Long = 24823&
    Public Const image_include_cursor As Long = 24824&
    Public Const image_source_window As Long = 24825&
    Public Const import_dipole As Long = 24826&
    Public Const import_hin As Long = 24827&
    Public Const import_hin_file As Long = 24828&
    Public Const import_ir As Long = 24829&
    Public Const import_orbitals As Long = 24830&
    Public Const import_property_file As Long = 24831&
    Public Const import_rot As Long = 24832&
    Public Const import_thermo As Long = 24833&
    Public Const import_uv As Long = 24834&
    Public Const info_access As Long = 24835&
    Public Const info_enum_id_of As Long = 24836&
    Public Const info_enum_list As Long = 24837&
    Public Const info_factory_setting As Long = 24838&
    Public Const info_id_of As Long = 24839&
    Public Const info_type_of As Long = 24840&
    Public Const info_type_of_element As Long = 24841&
    Public Const info_variable_target As Long = 24842&
    Public Const inhibit_redisplay As Long = 24843&
    Public Const ir_animate_amplitude As Long = 24844&
    Public Const ir_animate_cycles As Long = 24845&
    Public Const ir_animate_steps As Long = 24846&
    Public Const ir_band_count As Long = 24847&
    Public Const ir_frequency As Long = 24848&
    Public Const ir_intensity As Long = 24849&
    Public Const ir_intensity_components As Long = 24850&
    Public Const ir_normal_mode As Long = 24851&
    Public Const is_extended_hydrogen As Long = 24852&
    Public Const is_ring_atom As Long = 24853&
    Public Const isosurface_grid_step_size As Long = 24854&
    Public Const isosurface_hide_molecule As Long = 24855&
    Public Const isosurface_map_function As Long = 24856&
    Public Const isosurface_map_function_display_legend As Long = 24857&
    Public Const isosurface_map_function_range As Long = 24858&
    Public Const isosurface_mesh_quality As Long = 24859&
    Public Const isosurface_render_method As Long = 24860&
    Public Const isosurface_threshold As Long = 24861&
    Public Const isosurface_transparency_level As Long = 24862&
    ''' <summary>
    ''' The alphabetical order interleaves each axis's min and nodes entries. The minima therefore
    ''' fall two apart, at 24863, 24865 and 24867, and for an axis index k from 0 to 2 the minimum
    ''' is 24863 + 2k and the node count 24864 + 2k. For the y axis, k = 1, that gives 24865 and
    ''' 24866.
    ''' </summary>
    Public Const isosurface_x_min As Long = 24863&
    Public Const isosurface_x_nodes As Long = 24864&
    Public Const isosurface_y_min As Long = 24865&
    Public Const isosurface_y_nodes As Long = 24866&
    Public Const isosurface_z_min As Long = 24867&
    Public Const isosurface_z_nodes As Long = 24868&
    Public Const keep_atom_charges As Long = 24869&
    Public Const line_color As Long = 24870&
    Public Const line_to_line As Long = 24871&
    Public Const line_to_plane As Long = 24872&
    Public Const load_default_menu As Long = 24873&
    Public Const load_user_menu As Long = 24874&
    Public Const log_comment As Long = 24875&
    Public Const magnetic_field_direction As Long = 24876&
    Public Const magnetic_field_strength As Long = 24877&
    Public Const max_iterations As Long = 24878&
    Public Const mechanics_data As Long = 24879&
    Public Const mechanics_dielectric As Long = 24880&
    Public Const mechanics_dielectric_scale_factor As Long = 24881&
    Public Const mechanics_electrostatic_scale_factor As Long = 24882&
    Public Const mechanics_info As Long = 24883&
    Public Const mechanics_mmp_electrostatics As Long = 24884&
    Public Const mechanics_print_level As Long = 24885&
    Public Const mechanics_van_der_waals_scale_factor As Long = 24886&
    Public Const merge_file As Long = 24887&
    Public Const message As Long = 24888&
    Public Const mobile_script As Long = 24889&
    Public Const module_name As Long = 24890&
    Public Const molecular_mechanics_method As Long = 24891&
    Public Const molecular_symmetry As Long = 24892&
    Public Const molecule_count As Long = 24893&
    Public Const molecule_name As Long = 24894&
    Public Const moments_of_inertia As Long = 24895&
    Public Const monte_carlo_cool_steps As Long = 24896&
    Public Const monte_carlo_heat_steps As Long = 24897&
    Public Const monte_carlo_info_acceptance_ratio As Long = 24898&
    Public Const monte_carlo_max_delta As Long = 24899&
    Public Const monte_carlo_run_steps As Long = 24900&
    Public Const mouse_mode As Long = 24901&
    Public Const mp2_energy As Long = 24902&
    Public Const multiple_selections As Long = 24903&
    Public Const multiplicity As Long = 24904&
    Public Const mutate_residue As Long = 24905&
    Public Const name_molecule As Long = 24906&
    Public Const name_selection As Long = 24907&
    Public Const named_selection_count As Long = 24908&
    Public Const named_selection_name As Long = 24909&
    Public Const named_selection_value As Long = 24910&
    Public Const negatives_color As Long = 24911&
    Public Const neighbors As Long = 24912&
    Public Const no_source_refs_in_errors As Long = 24913&
    Public Const non_standard_pdb_names As Long = 24914&
    Public Const nonbond_energy As Long = 24915&
    Public Const notify_on_update As Long = 24916&
    Public Const notify_with_text As Long = 24917&
    Public Const nucleic_a_form As Long = 24918&
    Public Const nucleic_alpha As Long = 24919&
    Public Const nucleic_b_form As Long = 24920&
    Public Const nucleic_backwards As Long = 24921&
    Public Const nucleic_beta As Long = 24922&
    Public Const nucleic_chi As Long = 24923&
    Public Const nucleic_delta As Long = 24924&
    Public Const nucleic_double_strand As Long = 24925&
    Public Const nucleic_epsilon As Long = 24926&
    Public Const nucleic_gamma As Long = 24927&
    Public Const nucleic_sugar_pucker As Long = 24928&
    Public Const nucleic_z_form As Long = 24929&
    Public Const nucleic_zeta As Long = 24930&
    Public Const nucleus_energy As Long = 24931&
    Public Const omsg_file As Long = 24932&
    Public Const omsgs_not_to_file As Long = 24933&
    Public Const omsgs_to_file As Long = 24934&
    Public Const one_line_arrays As Long = 24935&
    Public Const open_file As Long = 24936&
    Public Const optim_algorithm As Long = 24937&
    Public Const optim_converged As Long = 24938&
    Public Const optim_convergence As Long = 24939&
    Public Const optim_max_cycles As Long = 24940&
    Public Const orbital_count As Long = 24941&
    Public Const orbital_symmetry As Long = 24942&
    Public Const parameter_set_changed As Long = 24943&
    ''' <summary>
    ''' path is a short common name, like help, message, print, version and warning elsewhere in
    ''' this run. Within the DrariNix namespace an unqualified reference to it resolves to this
    ''' Long constant, so code that wants a same-named member from an imported namespace must
    ''' qualify that name.
    ''' </summary>
    Public Const path As Long = 24944&
    Public Const pause_for As Long = 24945&
    Public Const periodic_boundaries As Long = 24946&
    Public Const periodic_box_size As Long = 24947&
    Public Const plane_color As Long = 24948&
    Public Const plane_to_plane As Long = 24949&
    Public Const point_color As Long = 24950&
    Public Const point_to_line As Long = 24951&
    Public Const point_to_plane As Long = 24952&
    Public Const point_to_point As Long = 24953&
    Public Const polar_field_strength As Long = 24954&
    Public Const polarizability_calculated As Long = 24955&
    Public Const pop_no_value As Long = 24956&
    Public Const pop_value As Long = 24957&
    Public Const positives_color As Long = 24958&
    ''' <summary>
    ''' print is 24959, 383 after the first value. As a module member in scope across the namespace,
    ''' an unqualified print inside DrariNix is this constant rather than the Print procedure of
    ''' Microsoft.VisualBasic.
    ''' </summary>
    Public Const print As Long = 24959&
    Public Const print_variable_list As Long = 24960&
    Public Const printer_background_white As Long = 24961&
    Public Const push As Long = 24962&
    Public Const quantum_print_level As Long = 24963&
    Public Const quantum_total_charge As Long = 24964&
    Public Const query_response_has_tag As Long = 24965&
    Public Const query_value As Long = 24966&
    Public Const random_coil_color As Long = 24967&
    Public Const re_bond_system As Long = 24968&
    Public Const reaction_arrhenius_energy As Long = 24969&
    Public Const reaction_arrhenius_factor As Long = 24970&
    ''' <summary>
    ''' The a, b, c, d and ts data-file entries run from 24971 to 24975. Each reaction_hin_file
    ''' entry is exactly 5 above the data-file entry with the same suffix; for example
    ''' reaction_data_filea is 24971 and reaction_hin_filea is 24976.
    ''' </summary>
    Public Const reaction_data_filea As Long = 24971&
    Public Const reaction_data_fileb As Long = 24972&
    Public Const reaction_data_filec As Long = 24973&
    Public Const reaction_data_filed As Long = 24974&
    Public Const reaction_data_filets As Long = 24975&
    Public Const reaction_hin_filea As Long = 24976&
    Public Const reaction_hin_fileb As Long = 24977&
    Public Const reaction_hin_filec As Long = 24978&
    Public Const reaction_hin_filed As Long = 24979&
    Public Const reaction_hin_filets As Long = 24980&
    Public Const reaction_method As Long = 24981&
    Public Const reaction_rate_constant As Long = 24982&
    Public Const reaction_symmetry_factor As Long = 24983&
    Public Const reaction_temperature As Long = 24984&
    Public Const reaction_type As Long = 24985&
    Public Const read_binary_script As Long = 24986&
    Public Const read_hcth_coefficients As Long = 24987&
    Public Const read_script As Long = 24988&
    Public Const read_tcl_script As Long = 24989&
    Public Const remove_all_stereo_constraints As Long = 24990&
    Public Const remove_stereo_constraint As Long = 24991&
    Public Const render_method As Long = 24992&
    Public Const reorder_selections As Long = 24993&
    Public Const request As Long = 24994&
    Public Const residue_charge As Long = 24995&
    Public Const residue_coordinates As Long = 24996&
    Public Const residue_count As Long = 24997&
    Public Const residue_label_text As Long = 24998&
    Public Const residue_labels As Long = 24999&
    Public Const residue_name As Long = 25000&
    Public Const restraint As Long = 25001&
    Public Const restraint_tether As Long = 25002&
    Public Const revert_element_colors As Long = 25003&
    Public Const ribbon_color As Long = 25004&
    Public Const rms_gradient As Long = 25005&
    Public Const rotate_molecules As Long = 25006&
    Public Const rotate_viewer As Long = 25007&
    Public Const rotational_energy As Long = 25008&
    Public Const rotational_entropy As Long = 25009&
    Public Const rotational_partition_function As Long = 25010&
    Public Const scf_atom_energy As Long = 25011&
    Public Const scf_binding_energy As Long = 25012&
    Public Const scf_convergence As Long = 25013&
    Public Const scf_core_energy As Long = 25014&
    Public Const scf_electronic_energy As Long = 25015&
    Public Const scf_orbital_energy As Long = 25016&
    Public Const screen_refresh_period As Long = 25017&
    Public Const script_menu_caption As Long = 25018&
    Public Const script_menu_checked As Long = 25019&
    Public Const script_menu_command As Long = 25020&
    Public Const script_menu_enabled As Long = 25021&
    Public Const script_menu_help_file As Long = 25022&
    Public Const script_menu_help_id As Long = 25023&
    Public Const script_menu_in_use As Long = 25024&
    Public Const script_menu_message As Long = 25025&
    Public Const script_refs_in_errors As Long = 25026&
    Public Const secondary_structure_method As Long = 25027&
    Public Const select_atom As Long = 25028&
    Public Const select_name As Long = 25029&
    Public Const select_none As Long = 25030&
    Public Const select_path As Long = 25031&
    Public Const select_pdb_residue As Long = 25032&
    Public Const select_residue As Long = 25033&
    Public Const select_secondary_structure As Long = 25034&
    Public Const select_sphere As Long = 25035&
    Public Const selected_atom As Long = 25036&
    Public Const selected_atom_count As Long = 25037&
    Public Const selection_color As Long = 25038&
    Public Const selection_target As Long = 25039&
    Public Const selection_value As Long = 25040&
    Public Const semi_empirical_method As Long = 25041&
    Public Const serial_number As Long = 25042&
    Public Const set_atom_charge As Long = 25043&
    Public Const set_atom_charges_to_formal As Long = 25044&
    Public Const set_atom_type As Long = 25045&
    Public Const set_bond As Long = 25046&
    Public Const set_bond_angle As Long = 25047&
    Public Const set_bond_length As Long = 25048&
    Public Const set_bond_torsion As Long = 25049&
    Public Const set_formal_charge As Long = 25050&
    Public Const set_tndo_parameter As Long = 25051&
    Public Const set_tndo_type_index_from_type As Long = 25052&
    Public Const set_velocity As Long = 25053&
    Public Const show_aromatic_rings_as_circles As Long = 25054&
    Public Const show_atoms As Long = 25055&
    Public Const show_axes As Long = 25056&
    Public Const show_dipoles As Long = 25057&
    Public Const show_gradient_vectors As Long = 25058&
    Public Const show_hydrogen_bonds As Long = 25059&
    Public Const show_hydrogens As Long = 25060&
    Public Const show_isosurface As Long = 25061&
    Public Const show_multiple_bonds As Long = 25062&
    Public Const show_periodic_box As Long = 25063&
    Public Const show_perspective As Long = 25064&
    Public Const show_point_line_plane As Long = 25065&
    Public Const show_ribbons As Long = 25066&
    Public Const show_secondary_structure As Long = 25067&
    Public Const show_stereo As Long = 25068&
    Public Const show_stereochem_wedges As Long = 25069&
    Public Const show_vibrational_vectors As Long = 25070&
    Public Const small_density_cutoff As Long = 25071&
    Public Const solvate_system As Long = 25072&
    Public Const solvate_system_in_this_box As Long = 25073&
    Public Const source_refs_in_errors As Long = 25074&
    Public Const spheres_highlighted As Long = 25075&
    Public Const spheres_shaded As Long = 25076&
    Public Const start_logging As Long = 25077&
    Public Const state_to_optimize As Long = 25078&
    Public Const status_message As Long = 25079&
    Public Const sticks_width As Long = 25080&
    Public Const stop_logging As Long = 25081&
    Public Const stretch_energy As Long = 25082&
    Public Const switch_to_user_menu As Long = 25083&
    Public Const system_temperature As Long = 25084&
    Public Const temporary_path As Long = 25085&
    Public Const third_party_application As Long = 25086&
    Public Const third_party_output_file As Long = 25087&
    Public Const tndo_parameter As Long = 25088&
    Public Const tndo_type_index As Long = 25089&
    Public Const tndo_version As Long = 25090&
    Public Const toggle As Long = 25091&
    Public Const torsion_energy As Long = 25092&
    Public Const total_energy As Long = 25093&
    Public Const total_energy_at_temperature As Long = 25094&
    Public Const total_energy_at_zero As Long = 25095&
    Public Const total_entropy As Long = 25096&
    Public Const total_free_energy As Long = 25097&
    Public Const total_heat_capacity As Long = 25098&
    Public Const total_mass As Long = 25099&
    Public Const translate_merged_systems As Long = 25100&
    Public Const translate_selection As Long = 25101&
    Public Const translate_view As Long = 25102&
    Public Const translate_whole_molecules As Long = 25103&
    Public Const translational_energy As Long = 25104&
    Public Const translational_entropy As Long = 25105&
    Public Const ts_eigenvector_following_mode As Long = 25106&
    Public Const ts_search_method As Long = 25107&
    Public Const ts_synchronous_transit_algorithm As Long = 25108&
    Public Const ts_synchronous_transit_lambda As Long = 25109&
    Public Const ts_synchronous_transit_map As Long = 25110&
    Public Const uhf As Long = 25111&
    Public Const un_select_atom As Long = 25112&
    Public Const un_select_pdb_residue As Long = 25113&
    Public Const un_select_residue As Long = 25114&
    Public Const un_select_secondary_structure As Long = 25115&
    Public Const unconstrain_bond_angle As Long = 25116&
    Public Const unconstrain_bond_length As Long = 25117&
    Public Const unconstrain_bond_torsion As Long = 25118&
    Public Const undo_disabled As Long = 25119&
    Public Const use_auxilliary_basis As Long = 25120&
    Public Const use_electric_field As Long = 25121&
    Public Const use_fast_translation As Long = 25122&
    Public Const use_magnetic_field As Long = 25123&
    Public Const use_mullikan_approximation_to_density As Long = 25124&
    Public Const use_no_restraints As Long = 25125&
    Public Const use_parameter_set As Long = 25126&
    Public Const use_restraint As Long = 25127&
    Public Const use_small_density_cutoff As Long = 25128&
    ''' <summary>
    ''' The user entries alternate colour and text, so user n's colour is 25129 + 2(n - 1) and its
    ''' text is one higher. For n = 3 that gives 25133 and 25134, and for n = 4 it gives 25135 and
    ''' 25136.
    ''' </summary>
    Public Const user1_color As Long = 25129&
    Public Const user1_text As Long = 25130&
    Public Const user2_color As Long = 25131&
    Public Const user2_text As Long = 25132&
    Public Const user3_color As Long = 25133&
    Public Const user3_text As Long = 25134&
    Public Const user4_color As Long = 25135&
    Public Const user4_text As Long = 25136&
    Public Const uv_band_count As Long = 25137&
    Public Const uv_dipole_components As Long = 25138&
    Public Const uv_energy As Long = 25139&
    Public Const uv_oscillator_strength As Long = 25140&
    Public Const uv_spin As Long = 25141&
    Public Const uv_total_dipole As Long = 25142&
    Public Const uv_transition_dipole As Long = 25143&
    Public Const variable_changed As Long = 25144&
    Public Const velocities As Long = 25145&
    Public Const velocities_in_hin_file As Long = 25146&
    ''' <summary>
    ''' version is 25147, offset 571. Like every constant in this run it is an identifier value, not
    ''' a version number, so comparing it with a version yields nothing meaningful.
    ''' </summary>
    Public Const version As Long = 25147&
    Public Const vibrational_energy As Long = 25148&
    Public Const vibrational_entropy As Long = 25149&
    Public Const vibrational_mode As Long = 25150&
    Public Const vibrational_partition_function As Long = 25151&
    Public Const vibrational_zero_point_energy As Long = 25152&
    Public Const view_in_hin_file As Long = 25153&
    Public Const wall_eyed_stereo As Long = 25154&
    Public Const warning As Long = 25155&
    Public Const warning_type As Long = 25156&
    Public Const warnings_are_not_omsgs As Long = 25157&
    Public Const warnings_are_omsgs As Long = 25158&
    Public Const window_color As Long = 25159&
    Public Const window_height As Long = 25160&
    Public Const window_width As Long = 25161&
    Public Const workspace_height As Long = 25162&
    Public Const workspace_width As Long = 25163&
    Public Const write_atom_map As Long = 25164&
    Public Const write_file As Long = 25165&
    Public Const x_y_rotation_cursor As Long = 25166&
    Public Const x_y_rotation_icon_step As Long = 25167&
    Public Const x_y_translation_icon_step As Long = 25168&
    Public Const z_rotation_cursor As Long = 25169&
    Public Const z_rotation_icon_step As Long = 25170&
    Public Const z_translation_cursor As Long = 25171&
    Public Const z_translation_icon_step As Long = 25172&
    Public Const zindo1_pi_pi As Long = 25173&
    Public Const zindo1_sigma_sigma As Long = 25174&
    Public Const zindo_s_pi_pi As Long = 25175&
    Public Const zindo_s_sigma_sigma As Long = 25176&
    Public Const zoom As Long = 25177&
    Public Const zoom_cursor As Long = 25178&
    ''' <summary>
    ''' Last entry of the run: 25179 = 24576 + 603, so the identifiers cover offsets 0 to 603. A
    ''' loop over all of them runs from abinitio_buffer_size to zoom_icon_step inclusive. A new
    ''' identifier appended after this one would take 25180 without disturbing any existing value.
    ''' </summary>
    Public Const zoom_icon_step As Long = 25179&
End Module

    ''' <summary>
    ''' Declared at namespace level rather than inside Module1, so it is referenced as
    ''' ControlPositionType or DrariNix.ControlPositionType and is Public. It is the element type
    ''' of m_ControlPositions and, being a value type, each array slot holds its own five numbers
    ''' rather than a shared reference.
    ''' </summary>
    Public Structure ControlPositionType
        ''' <summary>
        ''' Left and Top are stored as Single, while Windows Forms control coordinates are Integer.
        ''' Converting back with CInt rounds halves to even, so 12.5 becomes 12 and 13.5 becomes 14.
        ''' Two positions that differ only in that fraction can therefore end up a pixel apart.
        ''' </summary>
        Dim Left As Single
        Dim Top As Single
        ''' <summary>
        ''' Width shares the same Single storage and rounding as Left and Top. A scaled value below
        ''' 0.5 becomes 0 under CInt, leaving the control with no visible width.
        ''' </summary>
        Dim Width As Single
        ''' <summary>
        ''' Height rounds the same way. A negative result from a scaling step would also pass
        ''' through unchanged, so any lower limit has to be applied before the value is stored or
        ''' used.
        ''' </summary>
        Dim Height As Single
        ''' <summary>
        ''' Font sizes in System.Drawing are Single, so FontSize can hold a value such as 8.25
        ''' exactly as a Font reports it. The Font constructor throws ArgumentException for a size
        ''' of 0 or less. An entry still at its default of 0 therefore must not be turned into a
        ''' Font.
        ''' </summary>
        Dim FontSize As Single
    End Structure
