Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0")> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        Friend Function GetResourceManager() As Global.System.Resources.ResourceManager
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EmailerPlus.Resources", GetType(Resources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Function

        '''<summary>
        '''  Returns the culture used for resource lookups.
        '''</summary>
        Friend Function GetCulture() As Global.System.Globalization.CultureInfo
            Return resourceCulture
        End Function

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        Friend Sub SetCulture(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Sub

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap01() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+full", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetOpenBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+help", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetHelpBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+close", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetCenterBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+exit", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetAlignRightBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+tab", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetAlignLeftBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-about", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetZoomInBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-cut", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetDeleteBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-delete", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap09() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-find", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap10() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-print", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap11() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-refresh", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap12() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-save", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetPasteBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-share", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetCopyBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("-welcome", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetColorBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("$back", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetCutBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("$forward", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetUndoBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("$previous", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap18() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("$next", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap19() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+about", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap20() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+delete", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetFontBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+find", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap22() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+mail_look_up", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap23() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+refresh", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetSaveBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+rename", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetSaveAsBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+root", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap26() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("+share_contact", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap27() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_mail_icon", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetPrintBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("q", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetAboutBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_campaign_options", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap30() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_compose_mail", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetItalicBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_contDet", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetRestoreWindowBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_face", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBoldBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_fill_form", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetNewBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_import_from_files", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap35() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_linkedin", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap36() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_new_folder", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap37() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_new_mail", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap38() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_opera", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetPreviewBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_remove_contacts", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetFindBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("_search", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetPageSetupBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetZoomOutBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetRedoBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap44() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap45() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetExitBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetSelectAllBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetUnderlineBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetTrayBitmap() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function

        '''<summary>
        '''  Looks up a localized resource of type System.Drawing.Bitmap.
        '''</summary>
        Friend Function GetBitmap50() As System.Drawing.Bitmap
            Dim obj As Object = GetResourceManager().GetObject("", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Function
    End Module
End Namespace
