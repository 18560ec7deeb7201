Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Garsavik.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property _3d_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_3d_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property aide2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("aide2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ancrage_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ancrage_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property assemblages_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("assemblages_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property barres_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("barres_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulon", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulon_CODETI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulon_CODETI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulon_combine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulon_combine", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulon_traction() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulon_traction", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulons1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulons1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulons2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulons2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property boulons3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("boulons3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_corniere() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_corniere", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_H() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_H", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_moisee1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_moisee1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_plat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_plat", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_rec() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_rec", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_rond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_rond", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_T2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_T2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property caracteristiques_U() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("caracteristiques_U", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_neige() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carte_neige", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_neige1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carte_neige1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_neige2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carte_neige2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_vent() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carte_vent", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property carte_vent1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("carte_vent1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property chargement_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("chargement_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CODETI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CODETI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coef_fluage_eurocode() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("coef_fluage_eurocode", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property coefficient_reduction() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("coefficient_reduction", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property corniere() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("corniere", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property corniere_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("corniere_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property entete_boulons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("entete-boulons", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property facteur_proba_simultane() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("facteur-proba-simultane", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property facteur_proba_simultane1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("facteur-proba-simultane1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ferme_blochets_poteaux() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ferme_blochets_poteaux", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ferme_blochets_semelles() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ferme_blochets_semelles", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ferme_latine() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ferme_latine", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fleche_d3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fleche_d3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fond", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property fond5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("fond5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property formule_soudure() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("formule_soudure", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property formule_soudure1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("formule_soudure1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property h() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("h", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property H_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("H_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property jumelle() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("jumelle", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property kmod() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("kmod", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property methode_simplifiee_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("methode_simplifiee_2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property moisee() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moisee", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property moisee_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("moisee_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property noeuds_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("noeuds_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pannes_acier() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pannes_acier", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pannes_aplomb() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pannes_aplomb", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pannes_bois() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pannes_bois", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pannes_deversees() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pannes_deversees", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pannes_pente() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("pannes-pente", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property plat() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("plat", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique10() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique10", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique101", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique11() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique11", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique111() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique111", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique4", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique51() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique51", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique6() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique6", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique7() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique7", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique8() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique8", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique81() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique81", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique9() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique9", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property portique91() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("portique91", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property poutre_2appuis() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("poutre-2appuis", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property poutre_2appuis1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("poutre-2appuis1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rec() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rec_plein() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rec_plein", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RECcreux_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RECcreux_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RECplein_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RECplein_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property relachements_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("relachements_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rep_local_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rep_local_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repartition_2versants_casI() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("repartition_2versants_casI", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property repere_cordon() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("repere_cordon", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rond() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rond", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rond_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rond_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugosite0_IV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugosite0-IV", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeII_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeII-1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeII_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeII-2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIIIa() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIIIa", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIIIb_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIIIb-1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIIIb_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIIIb-2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIV_1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIV-1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIV_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIV-2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rugositeIV_3() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rugositeIV-3", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property screenshot_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("screenshot_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property section_panne() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("section-panne", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property soudure_2cordons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("soudure_2cordons", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property soudure_4cordons() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("soudure_4cordons", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property soudure_circulaire() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("soudure_circulaire", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property soudures_RCCM() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("soudures_RCCM", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property T_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("T_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property temperature_conception() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("temperature_conception", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property u() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("u", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property U_mini() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("U_mini", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vent1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vent1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property vue_init_o() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("vue_init_o", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
