'''<summary>
'''  Clase de recurso fuertemente tipado, para buscar cadenas traducidas, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ProgramInfo

    Private resourceMan As Global.System.Resources.ResourceManager

    Private resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Devuelve la instancia de ResourceManager almacenada en caché utilizada por esta clase.
    '''</summary>
    Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
        If Object.ReferenceEquals(resourceMan, Nothing) Then
            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(StringResolver.Resolve(743551602), GetType(ProgramInfo).Assembly)
            resourceMan = temp
        End If
        Return resourceMan
    End Function

    '''<summary>
    '''  Devuelve la referencia cultural usada en las búsquedas de recursos de esta clase.
    '''</summary>
    Friend Function GetResourceCulture() As Global.System.Globalization.CultureInfo
        Return resourceCulture
    End Function

    '''<summary>
    '''  Reemplaza la propiedad CurrentUICulture del subproceso actual para todas las
    '''  búsquedas de recursos mediante esta clase de recurso fuertemente tipado.
    '''</summary>
    Friend Sub SetResourceCulture(ByVal value As Global.System.Globalization.CultureInfo)
        resourceCulture = value
    End Sub

    '''<summary>
    '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetFirstBitmap() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResolver.Resolve(743551495), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetSecondBitmap() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResolver.Resolve(743551524), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Busca una cadena traducida similar a FormMemorando.
    '''</summary>
    Friend Function GetStringResource() As String
        Return GetResourceManager().GetString(StringResolver.Resolve(743551539), resourceCulture)
    End Function

    Friend Function GetStartupPath() As String
        Return System.Windows.Forms.Application.StartupPath
    End Function

    '''<summary>
    '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetThirdBitmap() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResolver.Resolve(743551680), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetFourthBitmap() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResolver.Resolve(743551724), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function

    '''<summary>
    '''  Busca un recurso adaptado de tipo System.Drawing.Bitmap.
    '''</summary>
    Friend Function GetFifthBitmap() As System.Drawing.Bitmap
        Dim obj As Object = GetResourceManager().GetObject(StringResolver.Resolve(743551734), resourceCulture)
        Return CType(obj, System.Drawing.Bitmap)
    End Function
End Module
