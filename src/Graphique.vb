Option Strict On
Option Explicit On
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports System.Object
Imports System.Threading
Imports Microsoft.DirectX
Imports System.Math
Imports Microsoft.DirectX.Direct3D

Imports System.Xml.Serialization

Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.Marshal
Imports System.Drawing.Imaging
Imports System.Windows.Forms.Panel
Imports System.Collections.Generic.Dictionary(Of String, String)


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Graphique
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is False when called from the finalizer, and then managed objects must not be
        ' touched; components stays Nothing when no designer component needed a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Called outside the If so the Form always releases its own handle and controls, whichever
        ' path reached Dispose.
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Button_Supprimer_Noeud As System.Windows.Forms.Button
    Friend WithEvents CheckBox_Ajouter_Noeud As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Deplacer_Noeud As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Plan_Z As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Plan_Y As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Plan_X As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Lier_Noeuds As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Supprimer_Barre As System.Windows.Forms.Button
    Friend WithEvents Panel_Noeud_Bouton_droite As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Coordonnee As System.Windows.Forms.GroupBox
    Friend WithEvents Label_Coordonnee As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Deplacer_Barre As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Dupliquer_Barre As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Nettoyer_Noeuds As System.Windows.Forms.Button
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch the controls
    ''' without Invoke, but a slow Tick blocks the window while it runs.
    ''' </summary>
    Friend WithEvents Timer_Boucle As System.Windows.Forms.Timer
    Friend WithEvents Bouton_relachement As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Bouton_jumelle As System.Windows.Forms.Button

    ''' <summary>
    ''' Created where declared, so SyncLock never runs on Nothing (which would throw).
    ''' </summary>
    Private myLock As New Object

    'si true affiche le nombre de FPS en haut a gauche
    Private mDisplayFPS As Boolean

    Private mousex As Single
    Private mousey As Single
    Private mousez As Single
    'dernières barre et étiquette de noeud sélectionnées que la fenêtre des données montre
    Private barre_vue As Integer = -1
    Private noeud_vu As Integer = -1

    Private clickleft As Boolean
    Private clickcenter As Boolean
    Private clickright As Boolean

    Private clickleft_Pressed As Boolean
    Private clickcenter_Pressed As Boolean
    Private clickright_Pressed As Boolean

    'Gestion des périphériques d'entrée
    Private Gestion_periph As CaptureEntree


    'Déplacement Camera
    Private Camera_Mouvement As Boolean
    'distance du point le plus loin d'ou l'objet le plus loin est visible
    Private Camera_Distance As Single

    Private vecteur As Vector3
    Private vecteur2 As Vector3

    Private horiz1 As Vector3
    Private horiz2 As Vector3
    Private vert1 As Vector3
    Private vert2 As Vector3
    Private essai1 As Vector3
    Private essai2 As Vector3


    Private affichage_numero_noeuds As Boolean 'affichage des noeuds tous ensemble
    Private affichage_numero_barres As Boolean 'affichage des barres tous ensemble
    Private affichage_3D As Boolean = True 'barres pleines au départ : seules elles se sélectionnent au Ctrl+clic (Dessin_Modele)
    Private affichage_repere_local As Boolean
    Private affichage_assemblages As Boolean
    Private affichage_relachements As Boolean

    'dimension de la fenetre de rendue
    Private longueur_ecran As Single
    Private compteur_screenshot As Integer

    Private deplacement_fenetre As Boolean
    'zoom de depart pour l slimder de zoom
    Private zoom_depart As Single

    Private lasttick As Integer

    'indique le cas de charge affiché en déformées
    Private selection_index_cas_deformee As Integer


    'decalage des textes
    Private vec3_noeud1 As Vector3 'decalage dans un repere local canevas editeur electrique, poui le rendu iso
    Private vec3_noeud2 As Vector3 'decalage dans un repere permanent par rapport au canevas editeur electrique pour les vues 2D

    Private numero As Integer  'numero recuperer dans une boucle
    Private bcl1 As Integer  'pour le conteur

    'pour la ramorce des textes sur les barres
    Private temp_position_text As Vector3
    Private myText As Structures3D.struct_Ecriture

    'couleur des lignes
    Private couleur_ligne As System.Drawing.Color

    'pour le reset du device
    Private OnResetDevice As Boolean

    'pour gérer le conflit entre le shader d'ombre et le type de vertex
    Private mCanRender As Boolean
    Private mCanMove As Boolean
    'fenêtre principale : la saisie n'est lue que quand elle est active
    Private m_Accueil As Form = Accueil

    'constante d'affichage de la légende
    Private Const ENCASTREMENT As String = "Encastrement"
    Private Const ROTULE As String = "Rotule"
    Private Const LIBRE As String = "Libre"
    Private Const SOUDURES As String = "Soudures"
    Private Const BOULONS As String = "Boulons"
    Private Const AFFICHAGE_DEFORMEE_CHARGEMENT As String = "Affichage déformée : chargement"
    Private Const AFFICHAGE_DEFORMEE_COMBINAISON As String = "Affichage déformée : combinaison"
    Private Const ZOOM_X As String = "   zoom x"
    Private Const BARRE As String = "Barre "
    Private Const DOUBLE_DOT As String = " : "
    Private Const MM As String = " mm"
    Private Const DOUBLE_SPACE As String = "  "
    Private Const TEXTE_X As String = "X"
    Private Const TEXTE_Y As String = "Y"
    Private Const TEXTE_Z As String = "Z"

    'valeurs de la camera à la creation du device
    Private Camera_position As Vector3
    Private Camera_Look As Vector3
    ''' <summary>
    ''' The only Public camera value, so code outside this form can change the zoom directly.
    ''' </summary>
    Public Camera_Zoom As Single


    Private avecfond As Boolean
    Private avecCadre As Boolean
    Private couleur_cadre As Color
    Private couleur_cadrefond As Color


    'matrice de position de rotation
    Private Objet_Position As Vector3
    Private Objet_Rotation As Vector3
    ''' <summary>
    ''' Starts at (0,0,0) like every Vector3 field; a scaling matrix built from it before a real
    ''' scale is set would shrink the object to a point.
    ''' </summary>
    Private Objet_Scale As Vector3
    ''' <summary>
    ''' Matrix is a structure, so until assigned this holds all zeros rather than the identity;
    ''' transforming by it before assignment collapses every vertex to the origin.
    ''' </summary>
    Private Matrice_Rotation As Matrix

    'PLAN et LIGNE de Sélection/pLacement des noeuds et Barre  ---------------------------
    Private first_draw As Boolean 'pour afficher le mesh qu'une seule fois

    ''' <summary>
    ''' These Direct3D objects are not part of the designer components container, so
    ''' components.Dispose above does not release them.
    ''' </summary>
    Private Selection_Mesh As Mesh
    ''' <summary>
    ''' Same rule as Matrice_Rotation: the default value is the zero matrix, not Matrix.Identity.
    ''' </summary>
    Private Selection_Mesh_Matrice As Matrix
    Private Selection_Mesh_ScaleFactor As Integer
    Private Selection_Mesh_TextureColor As Texture

    ''' <summary>
    ''' PositionColored vertices carry a position and a color only, with no texture coordinates, so
    ''' a line drawn from them takes its color from each vertex.
    ''' </summary>
    Private Selection_Line(5) As Microsoft.DirectX.Direct3D.CustomVertex.PositionColored
    Private Selection_Mesh_Position As Vector3

    Private Selection_Mesh_AxeRouge(2) As Boolean  ' True Rouge  ' false Vert

    Private MultiSelection_Actif As Boolean ' pour déplacer la multiSelection avec un seul axe a la fois

    Private mySprite As Microsoft.DirectX.Direct3D.Sprite

    Private Texture_Empty As Texture


    Private presentParams As PresentParameters

    Private mSupport_LineAA As Boolean
    Private mSupport_AA As Integer


    'PLAN et GRILLE de Placement des noeuds----------------------------------------------------
    Private Plan_Grille(3) As Microsoft.DirectX.Direct3D.CustomVertex.PositionTextured
    Private Plan_Taille_Case As Integer 'taille des cases du plan
    Private Plan_Taille As Integer
    Private Plan_Position As Vector3
    Private Plan_Hauteur As Single ' hauteur du plan
    Private Plan_Hauteur_x_Case As Single 'Hauteur divisé par la taille en cases du plan pour la hauteur par niveau
    ''' <summary>
    ''' A Byte, so an axis code must stay within 0 to 255.
    ''' </summary>
    Private Plan_Axe As Byte

    Private texture_grille As Texture
    Private texture_grille_Move As Texture
    Private Plan_Move As Boolean
    Private plan_Speed_Count As Single


    'compteur de FPS---------------------------------------------------------------------------
    Private FrameRate As Integer
    Private mElapsedTime As Long
    Private mElapsedTime_Factor As Double
    ' Keeps track of the elapsed time from the last frame
    Private mElapsedTime_Previous As Long
    Private mElapsedTime_Transfere As Long
    ' Keeps track of the last time one second has passed so the frame rate can be calculated
    Private FrameRate_LastTick As Long

    Private FrameRate_Draw As Integer

    Private TimeWatch As Stopwatch


    'variable a 0 pour effectuer le chargement des données (ou a 1 si déjà effectué une fois)
    Private mNeed_Update As Boolean

    Private mSelect_Barre As Integer
    Private mBoucle_Arreter As Boolean


    Private arret_boucle_graphique As Boolean

End Class
