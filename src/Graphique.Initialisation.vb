' Builds the form's Direct3D rendering setup and its ground grid. The Load handler picks the
' default adapter's capabilities, depth format and multisampling, creates the device on
' PictureBox_Render, and sets the camera and render states. It then builds the grid plane and
' starts the render timer. Create_Plan stores the plane size and cell size in fields, then
' Defini_Plan lays out the four Plan_Grille vertices and their texture coordinates.
' Create_Plan_Texture draws the grid bitmaps and converts them to textures. Update_Plan rebuilds
' the quad from those stored fields, so the fields must be set before it is called.
Partial Public Class Graphique
    Inherits System.Windows.Forms.Form

#Region "initialisation programme"
    Private Sub Graphique_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetStyle(System.Windows.Forms.ControlStyles.AllPaintingInWmPaint Or System.Windows.Forms.ControlStyles.Opaque, True)
        Me.MdiParent = Accueil
        ' A device left over from an earlier form is only reported with a message box; loading
        ' goes on and the field is overwritten below.
        If DirectX9 IsNot Nothing Then
            MsgBox("le device a été mal détruit")
        End If
        If True Then
            Dim mDevice As Integer = Microsoft.DirectX.Direct3D.Manager.Adapters.Default.Adapter
            presentParams = New Microsoft.DirectX.Direct3D.PresentParameters
            Dim capsCurrentAdapter As Microsoft.DirectX.Direct3D.Caps = Microsoft.DirectX.Direct3D.Manager.GetDeviceCaps(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware)
            ' Hardware vertex processing is chosen when the adapter supports hardware transform
            ' and lighting. A pure device is added only on top of hardware processing, never with
            ' software processing.
            Dim mFlags As Microsoft.DirectX.Direct3D.CreateFlags = CType(IIf(capsCurrentAdapter.DeviceCaps.SupportsHardwareTransformAndLight, Microsoft.DirectX.Direct3D.CreateFlags.HardwareVertexProcessing, Microsoft.DirectX.Direct3D.CreateFlags.SoftwareVertexProcessing), Microsoft.DirectX.Direct3D.CreateFlags)
            If capsCurrentAdapter.DeviceCaps.SupportsPureDevice = True AndAlso mFlags = Microsoft.DirectX.Direct3D.CreateFlags.HardwareVertexProcessing Then
                mFlags = mFlags Or Microsoft.DirectX.Direct3D.CreateFlags.PureDevice
            End If
            presentParams.SwapEffect = Microsoft.DirectX.Direct3D.SwapEffect.Discard
            presentParams.EnableAutoDepthStencil = True
            presentParams.PresentationInterval = Microsoft.DirectX.Direct3D.PresentInterval.Immediate
            presentParams.BackBufferCount = 1
            ' The device presents into the picture box rather than the whole form, so the picture
            ' box's handle must exist before the device is created.
            presentParams.DeviceWindowHandle = PictureBox_Render.Handle
            Dim mDepthFormatList() As Microsoft.DirectX.Direct3D.DepthFormat = {Microsoft.DirectX.Direct3D.DepthFormat.D16, Microsoft.DirectX.Direct3D.DepthFormat.D15S1, Microsoft.DirectX.Direct3D.DepthFormat.D24X8, Microsoft.DirectX.Direct3D.DepthFormat.D24S8, Microsoft.DirectX.Direct3D.DepthFormat.D24X4S4, Microsoft.DirectX.Direct3D.DepthFormat.D32}
            Dim mDF As Microsoft.DirectX.Direct3D.DepthFormat
            Dim mDepthFormat As Microsoft.DirectX.Direct3D.DepthFormat = Microsoft.DirectX.Direct3D.DepthFormat.D16
            Dim mTargetFormat As Microsoft.DirectX.Direct3D.Format = Microsoft.DirectX.Direct3D.Format.X8R8G8B8
            ' The loop does not stop at the first match, so the last supported format in list
            ' order wins: with D24S8 and D32 both valid, D32 is kept. If none passes, D16 stays.
            For Each mDF In mDepthFormatList
                If Microsoft.DirectX.Direct3D.Manager.CheckDeviceFormat(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware, mTargetFormat, Microsoft.DirectX.Direct3D.Usage.DepthStencil, Microsoft.DirectX.Direct3D.ResourceType.Surface, mDF) AndAlso Microsoft.DirectX.Direct3D.Manager.CheckDepthStencilMatch(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware, mTargetFormat, mTargetFormat, mDF) Then
                    mDepthFormat = mDF
                End If
            Next
            presentParams.AutoDepthStencilFormat = mDepthFormat
            Dim mQualityLevel As Integer
            Dim mMultiSample As Integer
            ' Four samples are tried before two. mSupport_AA records the sample count actually
            ' chosen, 4, 2 or 0, and is checked later before enabling multisample antialiasing.
            If Microsoft.DirectX.Direct3D.Manager.CheckDeviceMultiSampleType(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware, mTargetFormat, True, Microsoft.DirectX.Direct3D.MultiSampleType.FourSamples, mMultiSample, mQualityLevel) = True Then
                presentParams.MultiSample = Microsoft.DirectX.Direct3D.MultiSampleType.FourSamples
                mSupport_AA = 4
            ElseIf Microsoft.DirectX.Direct3D.Manager.CheckDeviceMultiSampleType(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware, mTargetFormat, True, Microsoft.DirectX.Direct3D.MultiSampleType.TwoSamples, mMultiSample, mQualityLevel) = True Then
                presentParams.MultiSample = Microsoft.DirectX.Direct3D.MultiSampleType.TwoSamples
                mSupport_AA = 2
            Else
                presentParams.MultiSample = Microsoft.DirectX.Direct3D.MultiSampleType.None
                mSupport_AA = 0
            End If
            presentParams.Windowed = True
            ' The form is shown and focused before the device is built on its picture box.
            Me.Show()
            Me.Focus()
            ' FpuPreserve stops Direct3D from switching the FPU to single precision, so the
            ' program's Double arithmetic keeps full precision.
            DirectX9 = New Microsoft.DirectX.Direct3D.Device(mDevice, Microsoft.DirectX.Direct3D.DeviceType.Hardware, PictureBox_Render, mFlags Or Microsoft.DirectX.Direct3D.CreateFlags.FpuPreserve, presentParams)
            Police_Ecriture(taille_police)
            ' The eye sits on the diagonal above the origin at a quarter of the start distance in
            ' height. For example, zoom_depart = 100 gives (100, 25, 100) looking at (0, 0, 0)
            ' with Y up.
            Dim mVectFrom As New Microsoft.DirectX.Vector3(zoom_depart, zoom_depart / 4.0!, zoom_depart)
            Dim mVectTo As New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!)
            Dim mVectUp As New Microsoft.DirectX.Vector3(0.0!, 1.0!, 0.0!)
            matrice_Camera = Microsoft.DirectX.Matrix.LookAtLH(mVectFrom, mVectTo, mVectUp)
            matrice_World = Microsoft.DirectX.Matrix.Identity
            deplacement_fenetre = False
            ' Line antialiasing is enabled only when the line caps report support, and
            ' mSupport_LineAA remembers the result.
            If capsCurrentAdapter.LineCaps.SupportsAntiAlias Then
                DirectX9.RenderState.AntiAliasedLineEnable = True
                mSupport_LineAA = True
            End If
            If mSupport_AA > 0 Then
                DirectX9.RenderState.MultiSampleAntiAlias = True
            End If
            DirectX9.RenderState.ZBufferEnable = True
            ' Lighting is off, so vertex and texture colours are drawn as given. Culling is off,
            ' so the grid quad is visible from both sides.
            DirectX9.RenderState.Lighting = False
            DirectX9.RenderState.CullMode = Microsoft.DirectX.Direct3D.Cull.None
            DirectX9.SamplerState(0).MagFilter = Microsoft.DirectX.Direct3D.TextureFilter.Linear
            DirectX9.SamplerState(0).MinFilter = Microsoft.DirectX.Direct3D.TextureFilter.Linear
            DirectX9.SamplerState(0).MipFilter = Microsoft.DirectX.Direct3D.TextureFilter.Point

            ' A 1x1 white bitmap becomes Texture_Empty in the managed pool, so Direct3D can
            ' restore it if the device is reset.
            Dim mBmp As New System.Drawing.Bitmap(1, 1, Imaging.PixelFormat.Format24bppRgb)
            mBmp.SetPixel(0, 0, Color.White)
            Texture_Empty = Microsoft.DirectX.Direct3D.Texture.FromBitmap(DirectX9, mBmp, Microsoft.DirectX.Direct3D.Usage.None, Microsoft.DirectX.Direct3D.Pool.Managed)
            mBmp.Dispose()
            mBmp = Nothing

            mySprite = New Microsoft.DirectX.Direct3D.Sprite(DirectX9)

            ' The order matters. The arrays are prepared before Create_Plan writes into
            ' Plan_Grille, and all scene setup finishes before the flags are set and the timer is
            ' enabled last.
            Graphique_Array_Init()
            ' The plane spans -10000 to 10000 at height 0 with 50-unit cells. The grid colour is
            ' half-transparent dark gray and the background is fully transparent black.
            Create_Plan(10000, 0, 50, Color.FromArgb(128, Color.DarkGray), Color.FromArgb(0, 0, 0, 0))
            Create_Selection_Mesh(Color.Cyan)
            initialisation()
            PictureBox_Render.BackColor = couleur_fond
            TimeWatch = Stopwatch.StartNew
            Camera_View(eCameraView.Reset)
            Gestion_periph = New CaptureEntree
            changement_rendu_graphique = True
            arret_boucle_graphique = False
            mCanRender = True
            Timer_Boucle.Enabled = True
        End If
    End Sub
#End Region

#Region "procedure texture"

    ''' <summary>
    ''' Draws two grid bitmaps and converts them to the textures texture_grille and
    ''' texture_grille_Move, replacing any earlier ones.
    ''' </summary>
    Private Sub Create_Plan_Texture(ByVal Couleur_Grille As Color, ByVal Couleur_Grille_Fond As Color)
        Dim myGrill_texture As System.Drawing.Bitmap
        ' Width in pixels of the line band drawn along each edge of the 256x256 tile.
        Dim taille_grille As Int32 = 8
        'Création d'une texture représentant une grille
        myGrill_texture = New Drawing.Bitmap(256, 256, Imaging.PixelFormat.Format24bppRgb)
        For x As Integer = 0 To myGrill_texture.Width - 1
            For y As Integer = 0 To myGrill_texture.Height - 1
                myGrill_texture.SetPixel(x, y, Couleur_Grille_Fond)
            Next
        Next
        ' Every edge of the tile gets an 8-pixel band. When tiles repeat side by side, two bands
        ' meet to form a 16-pixel grid line.
        For x As Integer = 0 To myGrill_texture.Width - 1
            For y As Integer = 0 To taille_grille - 1
                myGrill_texture.SetPixel(x, 0 + y, Couleur_Grille)
                myGrill_texture.SetPixel(x, myGrill_texture.Height - 1 - y, Couleur_Grille)
            Next
        Next
        For y As Integer = 0 To myGrill_texture.Height - 1
            For x As Integer = 0 To taille_grille - 1
                myGrill_texture.SetPixel(0 + x, y, Couleur_Grille)
                myGrill_texture.SetPixel(myGrill_texture.Width - 1 - x, y, Couleur_Grille)
            Next
        Next
        ' The previous texture is disposed before it is replaced, so calling this more than once
        ' does not leak device memory.
        If texture_grille IsNot Nothing Then
            texture_grille.Dispose()
            texture_grille = Nothing
        End If
        ' The bitmap is 24-bit, so the alpha of both colours is not stored. A background of
        ' (0,0,0,0) is stored as plain black, the same ARGB value passed here.
        BitmapToTexture(myGrill_texture, texture_grille, Color.Black.ToArgb())
        myGrill_texture.Dispose()
        myGrill_texture = Nothing
        Dim myGrill_texture_Move As New Drawing.Bitmap(32, 32, Imaging.PixelFormat.Format24bppRgb)
        For x As Integer = 0 To myGrill_texture_Move.Width - 1
            For y As Integer = 0 To myGrill_texture_Move.Height - 1
                myGrill_texture_Move.SetPixel(x, y, Couleur_Grille)
            Next
        Next
        ' The whole 32x32 tile is already in the grid colour, so only the bottom row and right
        ' column really change. They are set to the background colour, which leaves a one-pixel
        ' seam per tile.
        For x As Integer = 0 To myGrill_texture_Move.Width - 1
            myGrill_texture_Move.SetPixel(x, 0, Couleur_Grille)
            myGrill_texture_Move.SetPixel(x, myGrill_texture_Move.Height - 1, Couleur_Grille_Fond)
        Next
        For y As Integer = 0 To myGrill_texture_Move.Height - 1
            myGrill_texture_Move.SetPixel(0, y, Couleur_Grille)
            myGrill_texture_Move.SetPixel(myGrill_texture_Move.Width - 1, y, Couleur_Grille_Fond)
        Next
        If texture_grille_Move IsNot Nothing Then
            texture_grille_Move.Dispose()
            texture_grille_Move = Nothing
        End If
        BitmapToTexture(myGrill_texture_Move, texture_grille_Move, Color.Black.ToArgb())
        myGrill_texture_Move.Dispose()
        myGrill_texture_Move = Nothing
    End Sub

#End Region

#Region "Procedure Plan"

    ''' <summary>
    ''' Stores the sizes in fields so that Update_Plan can rebuild the plane later, then builds the
    ''' geometry and the textures.
    ''' </summary>
    Private Sub Create_Plan(ByVal Taille As Integer, ByVal hauteur As Integer, ByVal Taille_Case_Grille As Integer, ByVal Couleur_Grille As Color, ByVal Couleur_Grille_Fond As Color)
        Plan_Taille_Case = Taille_Case_Grille
        Plan_Taille = Taille
        ' The plane is centred at the origin and oriented by the current Plan_Axe field.
        Defini_Plan(Taille, Taille_Case_Grille, hauteur, New Microsoft.DirectX.Vector3(0.0!, 0.0!, 0.0!), Plan_Axe)
        Create_Plan_Texture(Couleur_Grille, Couleur_Grille_Fond)
    End Sub

    ''' <summary>
    ''' Fills Plan_Grille with a square quad from -Taille to Taille on two axes. Axe 0 fixes X from
    ''' position.X, Axe 1 fixes Y from position.Z, and Axe 2 fixes Z from position.Y; any other
    ''' value leaves the vertices unchanged.
    ''' </summary>
    Private Sub Defini_Plan(ByVal Taille As Integer, ByVal Taille_Case_Grille As Integer, ByVal hauteur As Single, ByVal position As Microsoft.DirectX.Vector3, ByVal Axe As Byte)
        Plan_Position = position
        Plan_Hauteur = hauteur
        Select Case Axe
            Case 0
                Plan_Grille(0).Position = New Microsoft.DirectX.Vector3(Plan_Position.X, Taille, -Taille)
                Plan_Grille(1).Position = New Microsoft.DirectX.Vector3(Plan_Position.X, -Taille, -Taille)
                Plan_Grille(2).Position = New Microsoft.DirectX.Vector3(Plan_Position.X, -Taille, Taille)
                Plan_Grille(3).Position = New Microsoft.DirectX.Vector3(Plan_Position.X, Taille, Taille)
            Case 1
                Plan_Grille(0).Position = New Microsoft.DirectX.Vector3(Taille, Plan_Position.Z, -Taille)
                Plan_Grille(1).Position = New Microsoft.DirectX.Vector3(-Taille, Plan_Position.Z, -Taille)
                Plan_Grille(2).Position = New Microsoft.DirectX.Vector3(-Taille, Plan_Position.Z, Taille)
                Plan_Grille(3).Position = New Microsoft.DirectX.Vector3(Taille, Plan_Position.Z, Taille)
            Case 2
                Plan_Grille(0).Position = New Microsoft.DirectX.Vector3(Taille, -Taille, Plan_Position.Y)
                Plan_Grille(1).Position = New Microsoft.DirectX.Vector3(-Taille, -Taille, Plan_Position.Y)
                Plan_Grille(2).Position = New Microsoft.DirectX.Vector3(-Taille, Taille, Plan_Position.Y)
                Plan_Grille(3).Position = New Microsoft.DirectX.Vector3(Taille, Taille, Plan_Position.Y)
        End Select
        ' Integer division: 50-unit cells give a scale factor of 12.
        Selection_Mesh_ScaleFactor = Taille_Case_Grille \ 4
        ' This is the number of texture repeats across the full width. With Taille 10000 and cell
        ' 50 it is (10000\50)*2 = 400, so each 50-unit cell shows one tile. The division
        ' truncates: Taille 120 with cell 50 gives 4 repeats over 240 units, so each tile covers
        ' 60 units.
        Dim mNombreCase As Single = ((Taille \ Taille_Case_Grille) * 2)
        Plan_Grille(0).Tu = (1 * mNombreCase) : Plan_Grille(0).Tv = (0)
        Plan_Grille(1).Tu = (0) : Plan_Grille(1).Tv = (0)
        Plan_Grille(2).Tu = (0) : Plan_Grille(2).Tv = (1 * mNombreCase)
        Plan_Grille(3).Tu = (1 * mNombreCase) : Plan_Grille(3).Tv = (1 * mNombreCase)
        ' Called last, after the vertices and texture coordinates are filled.
        Incremente_Position_Plan(hauteur)
    End Sub

    ''' <summary>
    ''' Rebuilds the quad from the stored fields. To apply a change, set Plan_Axe, Plan_Hauteur or
    ''' Plan_Position first and then call this.
    ''' </summary>
    Private Sub Update_Plan()
        Defini_Plan(Plan_Taille, Plan_Taille_Case, Plan_Hauteur, Plan_Position, Plan_Axe)
    End Sub

#End Region

End Class
