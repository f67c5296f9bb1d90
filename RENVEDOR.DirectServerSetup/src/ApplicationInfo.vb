Partial Friend Class ApplicationInfo

    ''' <summary>
    ''' The application icon, a blank placeholder made on first use and kept.
    ''' </summary>
    Public Shared Function GetAppIcon() As System.Drawing.Icon
        If Not _isLoaded Then
            _icon = IconHelper.ToIcon(DirectCast(Localizer.GetResource(SetupDefine.ImageIds.Setup32, SetupTypes.DataKind.Default, 0), Bitmap))
            _title = AppConfig.ProductName
            _isLoaded = True
        End If
        Return _icon
    End Function

End Class
