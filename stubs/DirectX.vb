' Stand-in for Managed DirectX 9 (Microsoft.DirectX, Microsoft.DirectX.Direct3D,
' Microsoft.DirectX.DirectInput), a Windows-only renderer that is not rebuilt here.
' Only the members the program calls. The maths (Vector3, Matrix, Plane, Project/Unproject,
' IntersectTri) is computed for real with the D3DX conventions: row vectors, left-handed.
' The device behaves as a plain software device; drawing calls draw nothing.
' Names such as Color, Rectangle, Bitmap or Math are not declared here, so that the files
' importing these namespaces keep their own bindings.
Namespace Global.Microsoft.DirectX

    Public Structure Vector3
        Public X, Y, Z As Single
        Public Sub New(ByVal valueX As Single, ByVal valueY As Single, ByVal valueZ As Single)
            X = valueX : Y = valueY : Z = valueZ
        End Sub
        Public Shared Operator +(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.X + b.X, a.Y + b.Y, a.Z + b.Z)
        End Operator
        Public Shared Operator -(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.X - b.X, a.Y - b.Y, a.Z - b.Z)
        End Operator
        Public Shared Operator *(ByVal a As Vector3, ByVal s As Single) As Vector3
            Return New Vector3(a.X * s, a.Y * s, a.Z * s)
        End Operator
        Public Shared Operator *(ByVal s As Single, ByVal a As Vector3) As Vector3
            Return a * s
        End Operator
        Public Shared Function Subtract(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return a - b
        End Function
        Public Shared Function Dot(ByVal a As Vector3, ByVal b As Vector3) As Single
            Return a.X * b.X + a.Y * b.Y + a.Z * b.Z
        End Function
        Public Shared Function Cross(ByVal a As Vector3, ByVal b As Vector3) As Vector3
            Return New Vector3(a.Y * b.Z - a.Z * b.Y, a.Z * b.X - a.X * b.Z, a.X * b.Y - a.Y * b.X)
        End Function
        Public Function Length() As Single
            Return CSng(Math.Sqrt(X * X + Y * Y + Z * Z))
        End Function
        ' As D3DX: a zero vector stays zero.
        Public Shared Function Normalize(ByVal a As Vector3) As Vector3
            Dim l As Single = a.Length()
            Return If(l = 0, a, a * (1 / l))
        End Function
        ' Transforms (x, y, z, 1) and divides by the resulting w.
        Public Shared Function TransformCoordinate(ByVal v As Vector3, ByVal m As Matrix) As Vector3
            Dim w As Single = v.X * m.M14 + v.Y * m.M24 + v.Z * m.M34 + m.M44
            Return New Vector3(v.X * m.M11 + v.Y * m.M21 + v.Z * m.M31 + m.M41, v.X * m.M12 + v.Y * m.M22 + v.Z * m.M32 + m.M42, v.X * m.M13 + v.Y * m.M23 + v.Z * m.M33 + m.M43) * (1 / w)
        End Function
        Public Sub TransformCoordinate(ByVal m As Matrix)
            Prend(TransformCoordinate(Me, m))
        End Sub
        Private Sub Prend(ByVal v As Vector3)
            X = v.X : Y = v.Y : Z = v.Z
        End Sub
        ' Object space to screen: x and y in viewport pixels (y down), z in MinZ..MaxZ.
        Public Shared Function Project(ByVal v As Vector3, ByVal viewport As Object, ByVal proj As Matrix, ByVal view As Matrix, ByVal world As Matrix) As Vector3
            Dim vp As Direct3D.Viewport = CType(viewport, Direct3D.Viewport)
            Dim p As Vector3 = TransformCoordinate(v, Matrix.Multiply(Matrix.Multiply(world, view), proj))
            Return New Vector3(vp.X + (1 + p.X) * vp.Width / 2, vp.Y + (1 - p.Y) * vp.Height / 2, vp.MinZ + p.Z * (vp.MaxZ - vp.MinZ))
        End Function
        Public Shared Function Unproject(ByVal v As Vector3, ByVal viewport As Object, ByVal proj As Matrix, ByVal view As Matrix, ByVal world As Matrix) As Vector3
            Dim vp As Direct3D.Viewport = CType(viewport, Direct3D.Viewport)
            Dim p As New Vector3(2 * (v.X - vp.X) / vp.Width - 1, 1 - 2 * (v.Y - vp.Y) / vp.Height, (v.Z - vp.MinZ) / (vp.MaxZ - vp.MinZ))
            Return TransformCoordinate(p, Matrix.Invert(Matrix.Multiply(Matrix.Multiply(world, view), proj)))
        End Function
        Public Sub Unproject(ByVal viewport As Object, ByVal proj As Matrix, ByVal view As Matrix, ByVal world As Matrix)
            Prend(Unproject(Me, viewport, proj, view, world))
        End Sub
    End Structure

    ' The default value is all zeros, as in Managed DirectX.
    Public Structure Matrix
        Public M11, M12, M13, M14, M21, M22, M23, M24, M31, M32, M33, M34, M41, M42, M43, M44 As Single
        Private Shared Function Mk(ByVal ParamArray v() As Double) As Matrix
            Dim m As Matrix
            m.M11 = v(0) : m.M12 = v(1) : m.M13 = v(2) : m.M14 = v(3) : m.M21 = v(4) : m.M22 = v(5) : m.M23 = v(6) : m.M24 = v(7)
            m.M31 = v(8) : m.M32 = v(9) : m.M33 = v(10) : m.M34 = v(11) : m.M41 = v(12) : m.M42 = v(13) : m.M43 = v(14) : m.M44 = v(15)
            Return m
        End Function
        Private Sub Prend(ByVal m As Matrix)
            M11 = m.M11 : M12 = m.M12 : M13 = m.M13 : M14 = m.M14 : M21 = m.M21 : M22 = m.M22 : M23 = m.M23 : M24 = m.M24
            M31 = m.M31 : M32 = m.M32 : M33 = m.M33 : M34 = m.M34 : M41 = m.M41 : M42 = m.M42 : M43 = m.M43 : M44 = m.M44
        End Sub
        Private Function Cells() As Double(,)
            Return New Double(,) {{M11, M12, M13, M14}, {M21, M22, M23, M24}, {M31, M32, M33, M34}, {M41, M42, M43, M44}}
        End Function
        Private Shared Function FromCells(ByVal a As Double(,)) As Matrix
            Return Mk(a(0, 0), a(0, 1), a(0, 2), a(0, 3), a(1, 0), a(1, 1), a(1, 2), a(1, 3), a(2, 0), a(2, 1), a(2, 2), a(2, 3), a(3, 0), a(3, 1), a(3, 2), a(3, 3))
        End Function
        Public Shared ReadOnly Property Identity As Matrix
            Get
                Return Mk(1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1)
            End Get
        End Property
        ' a then b (row vectors): v * (a * b) = (v * a) * b.
        Public Shared Function Multiply(ByVal a As Matrix, ByVal b As Matrix) As Matrix
            Dim x As Double(,) = a.Cells(), y As Double(,) = b.Cells(), r(3, 3) As Double
            For i As Integer = 0 To 3
                For j As Integer = 0 To 3
                    For k As Integer = 0 To 3
                        r(i, j) += x(i, k) * y(k, j)
                    Next
                Next
            Next
            Return FromCells(r)
        End Function
        ' Gauss-Jordan with partial pivoting; a singular matrix is returned unchanged.
        Public Shared Function Invert(ByVal m As Matrix) As Matrix
            Dim a As Double(,) = m.Cells(), r As Double(,) = Identity.Cells()
            For c As Integer = 0 To 3
                Dim p As Integer = c
                For i As Integer = c + 1 To 3
                    If Math.Abs(a(i, c)) > Math.Abs(a(p, c)) Then p = i
                Next
                If a(p, c) = 0 Then Return m
                For j As Integer = 0 To 3
                    Dim t As Double = a(c, j) : a(c, j) = a(p, j) : a(p, j) = t
                    t = r(c, j) : r(c, j) = r(p, j) : r(p, j) = t
                Next
                Dim d As Double = a(c, c)
                For j As Integer = 0 To 3
                    a(c, j) /= d : r(c, j) /= d
                Next
                For i As Integer = 0 To 3
                    Dim f As Double = a(i, c)
                    If i <> c AndAlso f <> 0 Then
                        For j As Integer = 0 To 3
                            a(i, j) -= f * a(c, j) : r(i, j) -= f * r(c, j)
                        Next
                    End If
                Next
            Next
            Return FromCells(r)
        End Function
        Public Sub Invert()
            Prend(Invert(Me))
        End Sub
        ' As in Managed DirectX, the instance form replaces the matrix with the rotation.
        Public Sub RotateX(ByVal angle As Single)
            Prend(RotationX(angle))
        End Sub
        Public Shared Function RotationX(ByVal angle As Single) As Matrix
            Dim c As Double = Math.Cos(angle), s As Double = Math.Sin(angle)
            Return Mk(1, 0, 0, 0, 0, c, s, 0, 0, -s, c, 0, 0, 0, 0, 1)
        End Function
        Public Shared Function RotationY(ByVal angle As Single) As Matrix
            Dim c As Double = Math.Cos(angle), s As Double = Math.Sin(angle)
            Return Mk(c, 0, -s, 0, 0, 1, 0, 0, s, 0, c, 0, 0, 0, 0, 1)
        End Function
        Public Shared Function RotationAxis(ByVal axis As Vector3, ByVal angle As Single) As Matrix
            Dim n As Vector3 = Vector3.Normalize(axis), c As Double = Math.Cos(angle), s As Double = Math.Sin(angle), t As Double = 1 - c
            Return Mk(t * n.X * n.X + c, t * n.X * n.Y + s * n.Z, t * n.X * n.Z - s * n.Y, 0,
                      t * n.X * n.Y - s * n.Z, t * n.Y * n.Y + c, t * n.Y * n.Z + s * n.X, 0,
                      t * n.X * n.Z + s * n.Y, t * n.Y * n.Z - s * n.X, t * n.Z * n.Z + c, 0, 0, 0, 0, 1)
        End Function
        Public Shared Function Translation(ByVal x As Single, ByVal y As Single, ByVal z As Single) As Matrix
            Return Mk(1, 0, 0, 0, 0, 1, 0, 0, 0, 0, 1, 0, x, y, z, 1)
        End Function
        Public Shared Function Translation(ByVal v As Vector3) As Matrix
            Return Translation(v.X, v.Y, v.Z)
        End Function
        Public Shared Function LookAtLH(ByVal eye As Vector3, ByVal target As Vector3, ByVal up As Vector3) As Matrix
            Dim za As Vector3 = Vector3.Normalize(target - eye)
            Dim xa As Vector3 = Vector3.Normalize(Vector3.Cross(up, za))
            Dim ya As Vector3 = Vector3.Cross(za, xa)
            Return Mk(xa.X, ya.X, za.X, 0, xa.Y, ya.Y, za.Y, 0, xa.Z, ya.Z, za.Z, 0,
                      -Vector3.Dot(xa, eye), -Vector3.Dot(ya, eye), -Vector3.Dot(za, eye), 1)
        End Function
        Public Shared Function OrthoLH(ByVal w As Single, ByVal h As Single, ByVal zn As Single, ByVal zf As Single) As Matrix
            Return Mk(2 / w, 0, 0, 0, 0, 2 / h, 0, 0, 0, 0, 1 / (zf - zn), 0, 0, 0, zn / (zn - zf), 1)
        End Function
    End Structure

    ' The plane A*x + B*y + C*z + D = 0.
    Public Structure Plane
        Public A, B, C, D As Single
        Public Shared Function FromPoints(ByVal p1 As Vector3, ByVal p2 As Vector3, ByVal p3 As Vector3) As Plane
            Dim n As Vector3 = Vector3.Normalize(Vector3.Cross(p2 - p1, p3 - p1))
            Return New Plane With {.A = n.X, .B = n.Y, .C = n.Z, .D = -Vector3.Dot(n, p1)}
        End Function
        ' Where the line through p1 and p2 meets the plane; a line parallel to it gives NaN.
        Public Shared Function IntersectLine(ByVal p As Plane, ByVal p1 As Vector3, ByVal p2 As Vector3) As Vector3
            Dim n As New Vector3(p.A, p.B, p.C), d As Vector3 = p2 - p1, nd As Single = Vector3.Dot(n, d)
            If nd = 0 Then Return New Vector3(Single.NaN, Single.NaN, Single.NaN)
            Return p1 - d * ((p.D + Vector3.Dot(n, p1)) / nd)
        End Function
    End Structure

    ' Only the stand-in for the pointer a locked texture hands out (Texture.LockRectangle).
    Public Class GraphicsStream
        Public ReadOnly InternalData As IntPtr
        Friend Sub New(ByVal data As IntPtr)
            InternalData = data
        End Sub
        Public Sub Dispose()
        End Sub
    End Class
End Namespace

Namespace Global.Microsoft.DirectX.Direct3D

    Public Enum DeviceType : Hardware = 1 : End Enum
    <Flags> Public Enum CreateFlags : FpuPreserve = 2 : PureDevice = 16 : SoftwareVertexProcessing = 32 : HardwareVertexProcessing = 64 : End Enum
    Public Enum DepthFormat : D32 = 71 : D15S1 = 73 : D24S8 = 75 : D24X8 = 77 : D24X4S4 = 79 : D16 = 80 : End Enum
    Public Enum Format : A8R8G8B8 = 21 : X8R8G8B8 = 22 : End Enum
    Public Enum Usage : None = 0 : DepthStencil = 2 : End Enum
    Public Enum ResourceType : Surface = 1 : End Enum
    Public Enum MultiSampleType : None = 0 : TwoSamples = 2 : FourSamples = 4 : End Enum
    Public Enum SwapEffect : Discard = 1 : End Enum
    Public Enum PresentInterval : Immediate = &H80000000 : End Enum
    Public Enum Pool : Managed = 1 : End Enum
    Public Enum Cull : None = 1 : End Enum
    Public Enum TextureFilter : None = 0 : Point = 1 : Linear = 2 : End Enum
    Public Enum Blend : SourceAlpha = 5 : InvSourceAlpha = 6 : End Enum
    Public Enum BlendOperation : Add = 1 : End Enum
    Public Enum PrimitiveType : LineList = 2 : TriangleList = 4 : TriangleFan = 6 : End Enum
    <Flags> Public Enum VertexFormats : Position = 2 : Normal = 16 : Diffuse = 64 : Texture1 = 256 : End Enum
    Public Enum BackBufferType : Mono = 0 : End Enum
    Public Enum ImageFileFormat : Jpg = 1 : End Enum
    Public Enum LockFlags : None = 0 : End Enum
    <Flags> Public Enum ClearFlags : Target = 1 : ZBuffer = 2 : End Enum
    <Flags> Public Enum SpriteFlags : None = 0 : AlphaBlend = 16 : End Enum
    <Flags> Public Enum DrawTextFormat : None = 0 : End Enum

    Public Class ResultCode
        Public Const DeviceLost As Integer = &H88760868, DeviceNotReset As Integer = &H88760869, NotAvailable As Integer = &H8876086A
    End Class

    Public Structure Viewport
        Public X, Y, Width, Height As Integer
        Public MinZ, MaxZ As Single
    End Structure

    Public Structure IntersectInformation
        Public Dist, U, V As Single
    End Structure

    Public Class Geometry
        Public Shared Function DegreeToRadian(ByVal degree As Single) As Single
            Return CSng(degree * Math.PI / 180)
        End Function
        ' D3DXIntersectTri (Moller-Trumbore): the ray pos + t * dir, t >= 0, meets the triangle
        ' at p0 + U * (p1 - p0) + V * (p2 - p0); Dist is t, in units of dir.
        Public Shared Function IntersectTri(ByVal p0 As Vector3, ByVal p1 As Vector3, ByVal p2 As Vector3, ByVal pos As Vector3, ByVal dir As Vector3, ByRef hit As IntersectInformation) As Boolean
            Dim e1 As Vector3 = p1 - p0, e2 As Vector3 = p2 - p0, pv As Vector3 = Vector3.Cross(dir, e2)
            Dim det As Single = Vector3.Dot(e1, pv)
            If det = 0 Then Return False
            Dim tv As Vector3 = pos - p0, qv As Vector3 = Vector3.Cross(tv, e1)
            Dim u As Single = Vector3.Dot(tv, pv) / det, v As Single = Vector3.Dot(dir, qv) / det, t As Single = Vector3.Dot(e2, qv) / det
            If u < 0 OrElse v < 0 OrElse u + v > 1 OrElse t < 0 Then Return False
            hit.U = u : hit.V = v : hit.Dist = t
            Return True
        End Function
    End Class

    ' A plain software device: no hardware T&L, no pure device, no antialiased lines.
    Public Class DeviceCaps
        Public SupportsHardwareTransformAndLight, SupportsPureDevice As Boolean
    End Class
    Public Class LineCaps
        Public SupportsAntiAlias As Boolean
    End Class
    Public Class Caps
        Public ReadOnly DeviceCaps As New DeviceCaps, LineCaps As New LineCaps
    End Class
    Public Class AdapterInformation
        Public ReadOnly Adapter As Integer
    End Class
    Public Class AdapterListCollection
        Public ReadOnly [Default] As New AdapterInformation
    End Class

    Public Class Manager
        Public Shared ReadOnly Adapters As New AdapterListCollection
        Public Shared Function GetDeviceCaps(ByVal adapter As Integer, ByVal type As DeviceType) As Caps
            Return New Caps
        End Function
        ''' <summary>
        ''' This always returns True whatever the adapter and formats, whereas Managed DirectX asks
        ''' the driver and can return False, so every depth format the program tries passes here.
        ''' </summary>
        Public Shared Function CheckDeviceFormat(ByVal adapter As Integer, ByVal type As DeviceType, ByVal adapterFormat As Format, ByVal use As Usage, ByVal resource As ResourceType, ByVal checkFormat As DepthFormat) As Boolean
            Return True
        End Function
        ''' <summary>
        ''' This always returns True, unlike Managed DirectX, which can report that a depth format
        ''' does not match the render target.
        ''' </summary>
        Public Shared Function CheckDepthStencilMatch(ByVal adapter As Integer, ByVal type As DeviceType, ByVal adapterFormat As Format, ByVal targetFormat As Format, ByVal depthFormat As DepthFormat) As Boolean
            Return True
        End Function
        ' Only MultiSampleType.None is supported.
        Public Shared Function CheckDeviceMultiSampleType(ByVal adapter As Integer, ByVal type As DeviceType, ByVal surfaceFormat As Format, ByVal windowed As Boolean, ByVal multiSample As MultiSampleType, ByRef result As Integer, ByRef qualityLevels As Integer) As Boolean
            Dim ok As Boolean = multiSample = MultiSampleType.None
            result = If(ok, 0, ResultCode.NotAvailable) : qualityLevels = If(ok, 1, 0)
            Return ok
        End Function
    End Class

    Public Class PresentParameters
        Public SwapEffect As SwapEffect, EnableAutoDepthStencil, Windowed As Boolean, PresentationInterval As PresentInterval
        Public BackBufferCount, BackBufferWidth, BackBufferHeight As Integer, DeviceWindowHandle As IntPtr
        Public AutoDepthStencilFormat As DepthFormat, MultiSample As MultiSampleType
    End Class

    Public Class RenderStates
        Public AntiAliasedLineEnable, MultiSampleAntiAlias, ZBufferEnable, Lighting, AlphaBlendEnable As Boolean
        Public CullMode As Cull, SourceBlend, DestinationBlend As Blend, BlendOperation As BlendOperation
    End Class
    Public Class SamplerStateManager
        Public MagFilter, MinFilter, MipFilter As TextureFilter
    End Class
    Public Class Transforms
        Public World, View, Projection As Matrix
    End Class

    Public Class Device
        Public ReadOnly RenderState As New RenderStates, Transform As New Transforms
        Public VertexFormat As VertexFormats
        Public Property Viewport As Viewport
        Private ReadOnly fenetre As Control, samplers(15) As SamplerStateManager
        Private fond As System.Drawing.Color = System.Drawing.Color.Black

        ''' <summary>
        ''' adapter, type and flags are ignored and only pp(0) is read; Managed DirectX creates a
        ''' real device from all of them and can throw when creation fails.
        ''' </summary>
        Public Sub New(ByVal adapter As Integer, ByVal type As DeviceType, ByVal renderWindow As Control, ByVal flags As CreateFlags, ByVal ParamArray pp() As PresentParameters)
            fenetre = renderWindow
            For i As Integer = 0 To 15 : samplers(i) = New SamplerStateManager : Next
            Reset(pp)
        End Sub
        ' As in windowed Direct3D, a back buffer size of 0 takes the window's client size and is
        ' written back; the viewport then covers the whole back buffer.
        Public Sub Reset(ByVal ParamArray pp() As PresentParameters)
            ' Only the back buffer size is used; Windowed, MultiSample, the depth-stencil and swap
            ' settings change nothing here, whereas Managed DirectX rebuilds the swap chain from
            ' them.
            Dim p As PresentParameters = pp(0)
            If p.BackBufferWidth <= 0 Then p.BackBufferWidth = Math.Max(1, fenetre.ClientSize.Width)
            If p.BackBufferHeight <= 0 Then p.BackBufferHeight = Math.Max(1, fenetre.ClientSize.Height)
            Viewport = New Viewport With {.Width = p.BackBufferWidth, .Height = p.BackBufferHeight, .MaxZ = 1}
        End Sub
        Public ReadOnly Property SamplerState(ByVal stage As Integer) As SamplerStateManager
            Get
                Return samplers(stage)
            End Get
        End Property
        ''' <summary>
        ''' This always reports a working device, whereas Managed DirectX returns False with
        ''' DeviceLost or DeviceNotReset when the device is lost, so the program's lost-device path
        ''' never runs with this stub.
        ''' </summary>
        Public Function CheckCooperativeLevel(ByRef result As Integer) As Boolean
            result = 0
            Return True
        End Function
        Public Sub Clear(ByVal flags As ClearFlags, ByVal color As System.Drawing.Color, ByVal z As Single, ByVal stencil As Integer)
            ' Only the target colour is kept, for GetBackBuffer; z and stencil are ignored.
            If (flags And ClearFlags.Target) <> 0 Then fond = color
        End Sub
        Public Function GetBackBuffer(ByVal swapChain As Integer, ByVal index As Integer, ByVal type As BackBufferType) As Surface
            ' Each call returns a new Surface built from the current size and clear colour, not
            ' the device's single back buffer; swapChain, index and type are ignored.
            Return New Surface(Viewport.Width, Viewport.Height, fond)
        End Function
        ' Drawing draws nothing.
        Public Sub SetTexture(ByVal stage As Integer, ByVal texture As Texture)
        End Sub
        Public Sub DrawUserPrimitives(ByVal type As PrimitiveType, ByVal count As Integer, ByVal data As Object)
        End Sub
        Public Sub BeginScene()
        End Sub
        Public Sub EndScene()
        End Sub
        Public Sub Present()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    ' The back buffer: its size and the colour it was last cleared to.
    Public Class Surface
        Implements IDisposable
        Friend ReadOnly Width, Height As Integer, Fond As System.Drawing.Color
        Friend Sub New(ByVal w As Integer, ByVal h As Integer, ByVal c As System.Drawing.Color)
            Width = w : Height = h : Fond = c
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class SurfaceLoader
        ' Writes a JPEG of the back buffer's size, filled with its clear colour.
        Public Shared Sub Save(ByVal destFile As String, ByVal format As ImageFileFormat, ByVal source As Surface)
            If IO.Path.DirectorySeparatorChar = "/"c Then destFile = destFile.Replace("\"c, "/"c)
            Using b As New Bitmap(source.Width, source.Height), g As Graphics = Graphics.FromImage(b)
                g.Clear(source.Fond)
                b.Save(destFile, Imaging.ImageFormat.Jpeg)
            End Using
        End Sub
    End Class

    ' Level 0 memory (A8R8G8B8, Width * 4 bytes a row) is made on the first lock and kept,
    ' as the device's own would be, until Dispose.
    Public Class Texture
        Private ReadOnly w, h As Integer
        Private data As IntPtr
        Public Sub New(ByVal device As Device, ByVal width As Integer, ByVal height As Integer, ByVal levels As Integer, ByVal use As Usage, ByVal format As Format, ByVal pool As Pool)
            ' device, levels, use, format and pool are ignored; Managed DirectX allocates the
            ' texture in the requested format and pool.
            w = width : h = height
        End Sub
        Public Shared Function FromBitmap(ByVal device As Device, ByVal image As Bitmap, ByVal use As Usage, ByVal pool As Pool) As Texture
            ' Only the bitmap's size is kept and its pixels are not copied in, unlike Managed
            ' DirectX, which loads the image into the texture.
            Return New Texture(device, image.Width, image.Height, 1, use, Format.A8R8G8B8, pool)
        End Function
        Public Function LockRectangle(ByVal level As Integer, ByVal flags As LockFlags, ByRef pitch As Integer) As GraphicsStream
            pitch = w * 4
            ' level and flags are ignored, and the memory from AllocHGlobal is not cleared, so a
            ' first lock reads whatever bytes it holds.
            If data = IntPtr.Zero Then data = System.Runtime.InteropServices.Marshal.AllocHGlobal(w * h * 4)
            Return New GraphicsStream(data)
        End Function
        Public Sub UnlockRectangle(ByVal level As Integer)
        End Sub
        Public Sub Dispose()
            If data <> IntPtr.Zero Then System.Runtime.InteropServices.Marshal.FreeHGlobal(data) : data = IntPtr.Zero
            GC.SuppressFinalize(Me)
        End Sub
        Protected Overrides Sub Finalize()
            Dispose()
        End Sub
    End Class

    Public Class Sprite
        Public Transform As Matrix
        Public Sub New(ByVal device As Device)
        End Sub
        Public Sub Begin(ByVal flags As SpriteFlags)
        End Sub
        Public Sub [End]()
        End Sub
        ''' <summary>
        ''' Draw records nothing and the Transform field is never read, so sprites leave no trace on
        ''' the surface that is saved.
        ''' </summary>
        Public Sub Draw(ByVal texture As Texture, ByVal sourceRectangle As Rectangle, ByVal center As Vector3, ByVal position As Vector3, ByVal color As System.Drawing.Color)
        End Sub
        Public Sub OnLostDevice()
        End Sub
        Public Sub OnResetDevice()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Font
        Private ReadOnly police As System.Drawing.Font
        ' D3DX builds its own font from the description, so the caller may dispose its font.
        Public Sub New(ByVal device As Device, ByVal font As System.Drawing.Font)
            police = CType(font.Clone(), System.Drawing.Font)
        End Sub
        ' Draws nothing; returns the height of the text, as D3DX does.
        Public Function DrawText(ByVal sprite As Sprite, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal color As System.Drawing.Color) As Integer
            Return TextRenderer.MeasureText(text, police).Height
        End Function
        ' The text's size at the origin, as D3DX measures it.
        Public Function MeasureString(ByVal sprite As Sprite, ByVal text As String, ByVal format As DrawTextFormat, ByVal color As System.Drawing.Color) As Rectangle
            Return New Rectangle(Point.Empty, TextRenderer.MeasureText(text, police))
        End Function
        Public Sub PreloadCharacters(ByVal first As Integer, ByVal last As Integer)
        End Sub
        Public Sub OnLostDevice()
        End Sub
        Public Sub OnResetDevice()
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class Mesh
        Public Shared Function Sphere(ByVal device As Device, ByVal radius As Single, ByVal slices As Integer, ByVal stacks As Integer) As Mesh
            ' radius, slices and stacks are ignored, and the mesh holds no geometry.
            Return New Mesh
        End Function
        Public Sub DrawSubset(ByVal attributeId As Integer)
        End Sub
        Public Sub Dispose()
        End Sub
    End Class

    Public Class CustomVertex
        Public Structure PositionColored
            Public Position As Vector3, Color As Integer
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Diffuse
        End Structure
        Public Structure PositionTextured
            Public Position As Vector3, Tu, Tv As Single
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Texture1
        End Structure
        Public Structure PositionNormalColored
            Public Position, Normal As Vector3, Color As Integer
            Public Const Format As VertexFormats = VertexFormats.Position Or VertexFormats.Normal Or VertexFormats.Diffuse
        End Structure
    End Class
End Namespace

Namespace Global.Microsoft.DirectX.DirectInput
    ' Values of System.Windows.Forms.Keys, so that a WinForms input class can map them directly.
    Public Enum Key
        LeftShift = Keys.ShiftKey : LeftControl = Keys.ControlKey : Escape = Keys.Escape
        E = Keys.E : F1 = Keys.F1 : F2 = Keys.F2 : F3 = Keys.F3
    End Enum
End Namespace
