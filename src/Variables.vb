''' <summary>
''' Holds the program's whole shared state as public module fields, so every form and routine that
''' touches this module reads and writes the same single copy. Structures describe the model records
''' (bars, nodes, loads) and the result records, and module arrays of them are paired with count
''' fields. The count fields and their arrays are kept in step by nothing in this module. Arrays
''' declared without bounds hold Nothing until a ReDim or assignment gives them storage. The
''' remaining fields hold matrix workspaces, OleDb database objects, Managed DirectX display state
''' and inputs for a helper form.
''' </summary>
Module Variables


#Region " Variables "

    'Materiau
    Structure structure_barres
        ''' <summary>
        ''' A bar record is a value type: reading données_barres(i) into a local variable copies
        ''' every field, so changes made to that copy must be written back to the array element to
        ''' take effect. A new instance has numeric fields at 0, strings at Nothing and vectors at
        ''' zero.
        ''' </summary>
        Public YOUNG As Double 'Module young (N/m²)
        Public VOLUMIQUE As Double 'Module volumique (N/m2)
        Public POISSON As Double 'Coefficient de poisson
        Public ELASTIQUE As Double 'Limite élastique (Pa)
        Public RUPTURE As Double 'Résistance à la rupture (Pa)
        Public ADMISSIBLE As Double 'Contrainte admissible (Pa)
        'Dimensions
        Public code_image As Integer 'Entier correspondant à la forme géométrique du profilé
        ''' <summary>
        ''' dim_h, dim_b and d are Single while the section properties are Double; Single keeps only
        ''' about seven significant digits, and arithmetic mixing the two widens to Double.
        ''' </summary>
        Public dim_h As Single 'Hauteur en cm, taille de la poutre rectangulaire ou de la corniere
        Public dim_b As Single 'Largeur de la poutre rectangulaire ou de la corniere
        Public d As Single 'Diamètre de la poutre ronde
        'Caractéristiques mécaniques
        Public AX As Double 'Aire de section (mm²)
        Public AY As Double 'Aire de cisaillement suivant Y (mm²)
        Public AZ As Double 'Aire de cisaillement suivant Z (mm²)
        Public WY As Double 'Module de flexion suivant u (mm^3)
        Public WZ As Double 'Module de flexion suivant v (mm^3)
        Public J As Double 'Moment d'inertie de torsion (mm^4)
        Public IY As Double 'Moment d'inertie de flexion suivant u (mm^4)
        Public IZ As Double 'Moment d'inertie de flexion suivant v (mm^4)
        Public WT As Double 'Module de torsion
        Public WFY As Double 'Module de flexion plastique suivant u (mm^3)
        Public WFZ As Double 'Module de flexion plastique suivant v (mm^3)
        Public Numero As Integer 'Numéro de la barre
        ''' <summary>
        ''' Declared As Object, so these can hold a value of any type; a numeric value stored here
        ''' is boxed and needs a conversion before integer arithmetic or indexing.
        ''' </summary>
        Public Noeud1 As Object 'Numero du noeud extremité 1
        Public Noeud2 As Object 'Numéro du noeud extremité 2 
        Public Profilé As String 'Le profilé utilisé pour la barre
        Public Liaisons As String '"Encastrée-Encastrée","Encastrée-articulée","Articulée-Articulée"
        Public Matériau As String
        Public Angle As Double
        Public longueur As Double 'Longueur (m)
        'Données du repère local
        Public u As Microsoft.DirectX.Vector3 'Vecteur normal
        ''' <summary>
        ''' Vector3 has Single components, and all three axes start as the zero vector until set.
        ''' </summary>
        Public v As Microsoft.DirectX.Vector3 'Vecteur transversal
        Public w As Microsoft.DirectX.Vector3 'Vecteur latéral 
        Public alphay As Double
        Public alphaz As Double
        Public coef_flamb As Double 'Coefficient de flambement dans le plan faible
        Public long_flamb As Double 'Longueur de flambement pour plan faible
        ''' <summary>
        ''' The fields ending in 1 and 2 form two parallel sets with matching members.
        ''' structure_resultats_efforts has the same names without the suffix, so one set of its
        ''' fields can hold the values of either set.
        ''' </summary>
        Public type1 As String
        Public type2 As String
        Public nombre1 As Integer
        Public nombre2 As Integer
        Public normale1 As String
        Public normale2 As String
        Public orientation1 As String
        Public orientation2 As String
        Public l1 As Double
        Public h1 As Double
        Public a1 As Double
        Public b1 As Double
        Public apotheme1 As Double
        Public contrainte_adm_soudure1 As Double
        Public contrainte_adm_traction1 As Double
        Public contrainte_adm_cisaillement1 As Double
        Public l2 As Double
        Public h2 As Double
        Public a2 As Double
        Public b2 As Double
        Public apotheme2 As Double
        Public contrainte_adm_soudure2 As Double
        Public contrainte_adm_traction2 As Double
        Public contrainte_adm_cisaillement2 As Double
        ''' <summary>
        ''' Unlike the other dimensions, the two diameters are strings, so any numeric use needs a
        ''' parse or conversion first.
        ''' </summary>
        Public diametre1 As String
        Public diametre2 As String
        Public f As Double
    End Structure
    ''' <summary>
    ''' Every load, whatever its Type text, carries the same six numeric components FX to MZ. Type,
    ''' Localisation and niveau are free strings, not an enum, so code comparing them relies on
    ''' exact text.
    ''' </summary>
    Structure structure_charges
        Public Numero As Integer
        Public Nom As String
        Public Type As String
        Public Localisation As String
        Public FX As Double
        Public FY As Double
        Public FZ As Double
        Public MX As Double
        Public MY As Double
        Public MZ As Double
        Public niveau As String
    End Structure
    ''' <summary>
    ''' The node number is stored in the record as well as implied by its array position, and
    ''' nothing here forces the two to agree.
    ''' </summary>
    Structure structure_noeuds
        Public Numero As Integer
        Public CoordX As Double
        Public CoordY As Double
        Public CoordZ As Double
        Public Appui As String
        ''' <summary>
        ''' Each of the six suffixes DX, DY, DZ, RX, RY and RZ has one Blocage flag and one Raideur
        ''' value. On a new record the flags are False and the stiffnesses 0. The same suffixes name
        ''' the fields of structure_resultats_deplacements.
        ''' </summary>
        Public BlocageDX As Boolean
        Public BlocageDY As Boolean
        Public BlocageDZ As Boolean
        Public BlocageRX As Boolean
        Public BlocageRY As Boolean
        Public BlocageRZ As Boolean
        Public RaideurDX As Double
        Public RaideurDY As Double
        Public RaideurDZ As Double
        Public RaideurRX As Double
        Public RaideurRY As Double
        Public RaideurRZ As Double
        '******************************************************************
        ' Platines ancrages
        '******************************************************************
        Public normale_platine As String
        ''' <summary>
        ''' The fields from here to the end of the structure describe the plate and its anchors on
        ''' this node. They sit on every node record, including nodes where noeud_platine_encours
        ''' never points.
        ''' </summary>
        Public traction As Boolean
        Public nombre_chevilles As Integer
        Public axe_chevilles As String
        Public axe_bord As String
        Public distance_bord_libre As Double '(m)
        Public l As Double 'Largeur de la platine - Longueur (m)
        Public h As Double 'Hauteur de la platine - Largeur (m)
        Public a As Double 'Entraxe de la platine dans le sens largeur (m)
        Public b As Double 'Entraxe de la platine dans le sens longueur (m)
        Public ep As Double 'Epaisseur de la platine (m)
        Public type_chevilles As String
        Public pp As Boolean
        Public beton_durete As String
        Public beton_profondeur As Double
        Public beton_fissure As String
        Public tels As Double
        Public cels As Double
        Public nrks As Double
        Public gamma_ms_t As Double
        Public nrkp As Double
        Public psic As Double
        Public gamma_mp_t As Double
        Public hef As Double
        Public scrn As Double
        Public ccrn As Double
        Public scrsp As Double
        Public ccrsp As Double
        Public gamma_msp_t As Double
        Public vrks As Double
        Public gamma_ms_c As Double
        Public k As Double
        Public gamma_mcp_c As Double
        Public lf As Double
        Public dnom As Double
        Public gamma_mc_c As Double
    End Structure
    ''' <summary>
    ''' One record per node and case; the ratio fields sit beside the raw displacements so a check
    ''' result can be stored with the values it came from.
    ''' </summary>
    Structure structure_resultats_deplacements
        Public Noeud As Integer
        Public Cas As Integer
        Public DX As Double
        Public DY As Double
        Public DZ As Double
        Public RX As Double
        Public RY As Double
        Public RZ As Double
        Public ratio_dx As Double
        Public ratio_dy As Double
        Public ratio_dz As Double
    End Structure
    ''' <summary>
    ''' Holds end forces Fu to Mw in the u, v, w naming of the bar's local frame. Alongside them are
    ''' weld and bolt check values for one end, whose names match the suffixed fields of
    ''' structure_barres.
    ''' </summary>
    Structure structure_resultats_efforts
        Public Barre As Integer
        Public Noeud As Integer
        Public Cas As Integer
        Public Fu As Double
        Public Fv As Double
        Public Fw As Double
        Public Mu As Double
        Public Mv As Double
        Public Mw As Double
        Public traction As Double
        Public cisaillement As Double
        Public sigma_perp As Double
        Public to_perp As Double
        Public to_para As Double
        Public ratio_soudure As Double
        Public Type As String
        Public nombre As Integer
        Public normale As String
        Public orientation As String
        Public l As Double
        Public h As Double
        Public a As Double
        Public b As Double
        Public apotheme As Double
        Public contrainte_adm_soudure As Double
        Public contrainte_adm_traction As Double
        Public contrainte_adm_cisaillement As Double
        Public contrainte_soudure As Double
        Public contrainte_traction As Double
        Public contrainte_cisaillement As Double
        Public diametre As String
        Public ratio_boulon_traction As Double
        Public ratio_boulon_cisaillement As Double
        Public ratio_boulon_combine As Double
    End Structure
    ''' <summary>
    ''' The numbered fields give exactly four slots for each traction or shear family, and three for
    ''' the rc..elu family. A count above that has no field to hold its extra values.
    ''' </summary>
    Structure structure_resultats_reactions
        Public Noeud As Integer
        Public Cas As Integer
        Public FX As Double
        Public FY As Double
        Public FZ As Double
        Public MX As Double
        Public MY As Double
        Public MZ As Double

        Public traction1 As Double
        Public traction2 As Double
        Public traction3 As Double
        Public traction4 As Double
        Public cisaillement11 As Double
        Public cisaillement12 As Double
        Public cisaillement13 As Double
        Public cisaillement14 As Double
        Public cisaillement21 As Double
        Public cisaillement22 As Double
        Public cisaillement23 As Double
        Public cisaillement24 As Double
        Public cisaillement1 As Double
        Public cisaillement2 As Double
        Public cisaillement3 As Double
        Public cisaillement4 As Double
        Public traction_max As Double
        Public cisaillement_max As Double
        Public membrane_calcul As Double
        Public flexion_calcul As Double
        Public totale_calcul As Double
        Public membrane_adm As Double
        Public flexion_adm As Double
        Public totale_adm As Double
        Public bras_levier As Double
        Public longueur_diffusion As Double
        Public rtels As Double
        Public rcels As Double
        Public rels As Double
        Public rt1elu As Double
        Public rt2elu As Double
        Public rt3elu As Double
        Public rt4elu As Double
        Public rc1elu As Double
        Public rc2elu As Double
        Public rc3elu As Double
        Public rtelu As Double
        Public rcelu As Double
        Public relu As Double
        Public acn As Double
        Public acn2 As Double
        Public acv As Double
        Public acv2 As Double
        Public eny As Double
        Public enz As Double
        Public eny2 As Double
        Public enz2 As Double
        Public ev As Double

    End Structure
    ''' <summary>
    ''' Each stress component has its own field next to the ratio fields, so ratio_max and
    ''' ratio_combine can be read back without recomputing from the raw values.
    ''' </summary>
    Structure structure_contraintes
        Public Barre As Integer
        Public Noeud As Integer
        Public Cas As Integer
        Public Axial As Double
        Public FlexionY As Double
        Public FlexionZ As Double
        Public Torsion As Double
        Public CisaillementY As Double
        Public CisaillementZ As Double
        Public longi As Double
        Public cisaillement As Double
        Public Von_Mises As Double
        Public ratio_axial As Double
        Public ratio_flexion As Double
        Public ratio_cisaillement As Double
        Public ratio_max As Double
        Public ratio_20 As Double
        Public ratio_21 As Double
        Public ratio_22 As Double
        Public ratio_combine As Double
    End Structure
    ''' <summary>
    ''' The first nine fields repeat those of structure_resultats_efforts, but the two are distinct
    ''' types, so moving values between them needs a field-by-field copy.
    ''' </summary>
    Structure structure_efforts_charges
        Public Barre As Integer
        Public Noeud As Integer
        Public Cas As Integer
        Public Fu As Double
        Public Fv As Double
        Public Fw As Double
        Public Mu As Double
        Public Mv As Double
        Public Mw As Double
    End Structure

    ''' <summary>
    ''' In VB.NET a comma list before one As clause gives both names that type, so both fields are
    ''' String.
    ''' </summary>
    Public NomDuFichier, MotDePasse As String
    ''' <summary>
    ''' Byte holds 0 to 255; an increment past 255 raises OverflowException unless the project turns
    ''' off integer overflow checks.
    ''' </summary>
    Public NumTentatives As Byte
    Public version As String
    Public activation As String
    Public qualification As Boolean = False
    Public chemin_fichier As String
    Public repertoire_fichier As String
    Public repertoire_base As String
    Public ouverture_fichier As Boolean
    Public doubleclic As Boolean
    Public fichier_existant As Boolean
    Public changement_donnees As Boolean 'True,Il faut relancer le pré-calcul.
    Public calcul_effectue As Boolean 'False=Calcul impossible, True=Calcul lancé ou effectué automatiquement suite à un chargement. 
    Public indicatif_controle_données As Boolean
    Public activation_code As String
    ''' <summary>
    ''' The bound is computed once when the module initializes, and at that moment both counts are
    ''' still 0. The array therefore starts with a single element, index 0, and later changes to the
    ''' counts do not resize it.
    ''' </summary>
    Public niveau_code(nombre_charges + nombre_combis) As String



    Public ELS_RCCM As String
    Public ELS_CODETI As String

    Public contrainte_codeti As String

    'Relatifs aux données
    Public noeud_platine_encours As Integer 'Le noeud traité ayant une platine d'ancrage.
    Public barre_assemblage_encours As Integer
    ''' <summary>
    ''' Each count sits next to the array it describes. Nothing links them, so a loop bounded by a
    ''' count fails if the array was not dimensioned to match.
    ''' </summary>
    Public nombre_noeuds As Integer
    Public données_noeuds() As structure_noeuds
    Public nombre_barres As Integer
    Public données_barres() As structure_barres
    Public nombre_charges As Integer
    Public données_charges() As structure_charges
    'Combis
    Public localisation(,) As Integer
    Public nombre_combis As Integer 'Contient le nombre de cas de chargement par combis
    Public nombre_colonnes_dans_combis As Integer
    ''' <summary>
    ''' Elements are Object, so a single cell can hold a number, text or Nothing, and numeric use
    ''' needs a conversion.
    ''' </summary>
    Public données_combis(,) As Object
    ''' <summary>
    ''' VB names are case-insensitive, so these share their spelling with structure_barres.Noeud1
    ''' and Noeud2. Unqualified, they refer to these Integer fields; the structure members need an
    ''' instance.
    ''' </summary>
    Public noeud1 As Integer
    Public noeud2 As Integer
    Public modale_precision As Double
    Public modale_iterations As Integer
    Public modale_nombre As Integer
    Public analyse_modale As Boolean
    Public energie_cisaillement As Boolean
    Public nombre_inconnues As Integer
    Public nombre_noeuds_bloques As Integer
    ''' <summary>
    ''' These result matrices are module fields, so each operation that fills one replaces whatever
    ''' the previous caller left there.
    ''' </summary>
    Public matrice_inversee(,) As Double
    Public inversion_reussie As Integer
    Public matrice_multipliee(,) As Double
    Public matrice_transposee(,) As Double
    Public matrice_additionnee(,) As Double
    Public matrice_changee_repere(,) As Double
    Public matrice_diagonalisee(,) As Double
    ''' <summary>
    ''' Jagged arrays: each index holds its own two-dimensional matrix, which must be created
    ''' separately and may differ in size from its neighbours.
    ''' </summary>
    Public matrice_raideur_elementaire_local()(,) As Double
    Public matrice_masse_elementaire_local()(,) As Double
    Public matrice_raideur_elementaire_global()(,) As Double
    Public matrice_masse_elementaire_global()(,) As Double
    Public matrice_changement_repere()(,) As Double
    Public matrice_raideur_global(,) As Double
    Public matrice_masse_global(,) As Double
    Public vecteurs_chargements()(,) As Double
    ''' <summary>
    ''' Three indices, so one value is addressed by three positions; the array is Nothing until
    ''' dimensioned.
    ''' </summary>
    Public sauvegarde(,,) As Double

    'Résultats
    Public resultats_deplacements(,) As structure_resultats_deplacements
    ''' <summary>
    ''' Because these are arrays of structures, assigning resultats_efforts(i, j, k).Fu updates the
    ''' stored element directly; the same write through a List element would only change a copy.
    ''' </summary>
    Public resultats_efforts(,,) As structure_resultats_efforts
    Public resultats_reactions(,) As structure_resultats_reactions
    Public resultats_contraintes(,,) As structure_contraintes
    Public efforts_charges(,,) As structure_efforts_charges
    ''' <summary>
    ''' The four maxima start at 0, so a maximum kept by comparison with a new ratio is only correct
    ''' if the field is reset before each run.
    ''' </summary>
    Public ratio_max_contraintes As Double
    Public ratio_max_platines As Double
    Public ratio_max_chevilles As Double
    Public ratio_max_assemblages As Double
    Public priorSum As Integer

    'Connexion
    Public MyConnexion As OleDb.OleDbConnection
    ''' <summary>
    ''' Apart from ObjetDataset, the database fields start as Nothing. The two connection and
    ''' command pairs are separate objects, and opening or closing one does not affect the other.
    ''' </summary>
    Public Mycommand As OleDb.OleDbCommand
    Public ObjetConnection As OleDb.OleDbConnection
    Public ObjetCommand As OleDb.OleDbCommand
    Public ObjetDataAdapter As OleDb.OleDbDataAdapter
    Public strSql As String
    ''' <summary>
    ''' Created with New when the module initializes, so a single DataSet is shared by all callers.
    ''' Tables added to it stay until something removes or clears them.
    ''' </summary>
    Public ObjetDataset As New DataSet()
    Public ObjetDataTable As DataTable
    Public ObjetDataRow As DataRow
    Public RowNumber As Integer
    Public strConn As String
    Public ObjetCommandBuilder As OleDb.OleDbCommandBuilder

    'Affichage 3D
    Public DirectX9 As Microsoft.DirectX.Direct3D.Device
    ''' <summary>
    ''' -1 lies outside every array index, so it can't be mistaken for element 0.
    ''' </summary>
    Public Barre_Selectionnee As Integer = -1
    Public Noeud_Selectionne As Integer = -1
    Public picking_barre_reussi As Boolean = False
    Public deplacement_camera As Single
    Public taille_chargement As Single
    Public diametre_chargement As Integer
    ''' <summary>
    ''' The Direct3D font belongs to the device in DirectX9, so it must be created after that device
    ''' exists.
    ''' </summary>
    Public D3DEcriture As Microsoft.DirectX.Direct3D.Font
    Public affichage_platine As Boolean = False
    Public taille_police As Integer
    Public taille_blocage As Integer
    Public rayon_cheville As Integer
    Public plan_Vitesse_deplacement As Integer = 8
    Public changement_donnees_graphique As Boolean
    Public numero_chargement As Integer
    ''' <summary>
    ''' Starts at 1, unlike the other Single display fields, which start at 0.
    ''' </summary>
    Public zoom_deformee As Single = 1
    ''' <summary>
    ''' System.Drawing.Color is a structure; each colour field holds Color.Empty until assigned.
    ''' </summary>
    Public couleur_fond As Color
    Public couleur_corniere1 As Color
    Public couleur_corniere2 As Color
    Public couleur_H1 As Color
    Public couleur_H2 As Color
    Public couleur_rec1 As Color
    Public couleur_rec2 As Color
    Public couleur_rond As Color
    Public couleur_demih1 As Color
    Public couleur_demih2 As Color
    Public couleur_u1 As Color
    Public couleur_u2 As Color

    Public couleur_forces As Color
    Public couleur_moments As Color
    Public couleur_lineique As Color

    ''' <summary>
    ''' Microsoft.DirectX.Matrix is a structure, so these start with every element at zero, not as
    ''' the identity matrix, until assigned.
    ''' </summary>
    Public matrice_Camera As Microsoft.DirectX.Matrix
    Public matrice_Projection As Microsoft.DirectX.Matrix
    Public matrice_World As Microsoft.DirectX.Matrix
    Public Check_Picking_Barre As Boolean
    Public Barre_Selectionnee_Index As Integer = -1
    Public Etiquette_trouve As Integer = -1
    Public Etiquette_Noeud_Selectionne As Integer = -1
    Public mMousePictureBox_X As Integer
    Public mMousePictureBox_Y As Integer
    Public encours_modif As Boolean
    Public encours_duplication As Boolean
    Public changement_rendu_graphique As Boolean
    Public couleurText_barre As Color
    Public couleurText_noeud As Color
    ''' <summary>
    ''' The list is declared but not created, so it is Nothing until a New List is assigned to it.
    ''' </summary>
    Public Etiquette_listSelection As List(Of Structures3D.struct_Ecriture)
    Public Check_Picking_Etiquette As Boolean
    Public picking_Etiquette_reussi As Boolean
    Public etiquette_chargements As Boolean = True
    ''' <summary>
    ''' An enum field with no initializer holds the enum's zero value until assigned.
    ''' </summary>
    Public Picking_Mode As Graphique.eEcritureType


    Public Mode_Edition_Actif As Boolean = False
    ''' <summary>
    ''' Mode_Edition starts at Plan even though Mode_Edition_Actif starts False, so the mode is
    ''' already set when editing is switched on.
    ''' </summary>
    Public Mode_Edition As Graphique.eEditionMode = Graphique.eEditionMode.Plan


    'lien entre le module et le form
    'Caracteristique popup aide arbaletrier
    Public type_charpente As Integer
    Public c_hauteur As Double
    Public c_angle As Double

    'charges poteaux
    'sol pentu toit a 1P
    Public c_largeur As Double
    Public c_entraxe As Double
    Public c_longueur As Double
    Public qp As Double

    ''' <summary>
    ''' These fields hold the helper form's inputs and derived values as plain numbers and strings,
    ''' with no units stated here.
    ''' </summary>
    Public c_region As String
    Public c_altitude As Double
    Public coef_forme As Double
    Public c_poteau As String
    Public c_arbaletrier As String
    Public c_materiau As String
    Public c_g As Double
    Public c_vbase As Double
    Public c_orographie As Double
    Public c_sk As Double
    Public c_sad As Double
    ''' <summary>
    ''' c_rugosite and c_rugosite_string are held side by side, and nothing ties one to the other,
    ''' so both need updating together to stay consistent.
    ''' </summary>
    Public c_rugosite As Integer
    Public c_rugosite_string As String

    Public correlation_0 As Double
    Public correlation_90 As Double

    Public charges_G As Double
    Public charges_Sk As Double
    Public charges_Sad As Double

    ''' <summary>
    ''' cpe1 and cpe8 have one value at 0 and a min/max pair at 90. Numbers 2 to 7 have min/max
    ''' pairs at both 0 and 90.
    ''' </summary>
    Public cpe1_0 As Double
    Public cpe8_0 As Double

    Public cpe1min_90 As Double
    Public cpe8min_90 As Double
    Public cpe1max_90 As Double
    Public cpe8max_90 As Double

    Public cpe2min_0 As Double
    Public cpe2max_0 As Double
    Public cpe3min_0 As Double
    Public cpe3max_0 As Double
    Public cpe4min_0 As Double
    Public cpe4max_0 As Double
    Public cpe5min_0 As Double
    Public cpe5max_0 As Double
    Public cpe6min_0 As Double
    Public cpe6max_0 As Double
    Public cpe7min_0 As Double
    Public cpe7max_0 As Double
    Public cpe2min_90 As Double
    Public cpe3min_90 As Double
    Public cpe4min_90 As Double
    Public cpe5min_90 As Double
    Public cpe6min_90 As Double
    Public cpe7min_90 As Double
    Public cpe2max_90 As Double
    Public cpe3max_90 As Double
    Public cpe4max_90 As Double
    Public cpe5max_90 As Double
    Public cpe6max_90 As Double
    Public cpe7max_90 As Double

#End Region

End Module
