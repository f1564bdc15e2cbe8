''' <summary>
''' The image-layer panel: change, reload or crop the layer's picture, turn an SVG layer into a plain
''' image and give the layer back its picture's own size, through the designer's methods for them.
''' </summary>
Public Class ucImageProperties

    Private _CurrentShape As Annotater = Nothing
    Private _CanvasControl As CanvasFullDesigner = Nothing

#Region "Properties"

    ''' <summary>
    ''' Gets or sets the image layer the buttons work on.
    ''' </summary>
    Public Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal value As Annotater)
            _CurrentShape = value
            SetValues()
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the designer whose image methods the buttons call
    ''' </summary>
    Public Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
            SetValues()
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the active Canvas (the buttons work through CanvasControl.cvPaint)
    ''' </summary>
    Public Property ActiveCanvas As CanvasBase

#End Region

    ''' <summary>
    ''' Enables what fits the layer: crop for a raster picture, convert for an SVG one, reload when
    ''' the picture has a file.
    ''' </summary>
    Private Sub SetValues()
        Dim isImage As Boolean = _CanvasControl IsNot Nothing AndAlso _CurrentShape IsNot Nothing AndAlso _CurrentShape.AnnotaterType = Enums.ObjectModes.Image
        btnChangeImage.Enabled = isImage
        btnReload.Enabled = isImage AndAlso Not String.IsNullOrEmpty(_CurrentShape.BackgroundImagePath) AndAlso IO.File.Exists(_CurrentShape.BackgroundImagePath)
        btnCrop.Enabled = isImage AndAlso Not _CurrentShape.IsSVG
        btnConvertSvg.Enabled = isImage AndAlso _CurrentShape.IsSVG
        btnRestoreSize.Enabled = isImage AndAlso Not _CurrentShape.IsSVG
    End Sub

    Private Sub btnChangeImage_Click(sender As Object, e As EventArgs) Handles btnChangeImage.Click
        _CanvasControl.ChangeLayerImage()
        SetValues()
    End Sub

    Private Sub btnReload_Click(sender As Object, e As EventArgs) Handles btnReload.Click
        _CanvasControl.ReloadImage()
        SetValues()
    End Sub

    Private Sub btnCrop_Click(sender As Object, e As EventArgs) Handles btnCrop.Click
        _CanvasControl.CropImage()
    End Sub

    Private Sub btnConvertSvg_Click(sender As Object, e As EventArgs) Handles btnConvertSvg.Click
        _CanvasControl.ConvertSvgLayerToRasterLayer()
        _CanvasControl.cvPaint.Order(_CanvasControl.cvPaint.CurrentAnnotator)
        _CanvasControl.cvPaint.AssembleBitmap(False)
        SetValues()
    End Sub

    Private Sub btnRestoreSize_Click(sender As Object, e As EventArgs) Handles btnRestoreSize.Click
        _CanvasControl.RestoreOriginalSize()
        _CanvasControl.cvPaint.Order(_CanvasControl.cvPaint.CurrentAnnotator)
        _CanvasControl.cvPaint.AssembleBitmap(False)
    End Sub

End Class
