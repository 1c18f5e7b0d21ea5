Imports DevExpress.Utils.Svg

Namespace My.Resources
    ''' <summary>The ribbon's SVG images. The art is missing: each is a blank placeholder.</summary>
    Friend Module Resources
        ''' <summary>
        ''' Each property's New runs once, when the module is first used, so every read of one name
        ''' returns the same SvgImage object, built with no text argument.
        ''' </summary>
        Friend ReadOnly Property addfile As New SvgImage()
        Friend ReadOnly Property bo_product As New SvgImage()
        Friend ReadOnly Property duplicatevalues As New SvgImage()
        Friend ReadOnly Property del As New SvgImage()
        Friend ReadOnly Property snapdeletelist As New SvgImage()
        Friend ReadOnly Property cut As New SvgImage()
        Friend ReadOnly Property copy As New SvgImage()
        Friend ReadOnly Property saveas As New SvgImage()
        Friend ReadOnly Property gettingstarted As New SvgImage()
        Friend ReadOnly Property tasks As New SvgImage()
        Friend ReadOnly Property editrangepermission As New SvgImage()
        Friend ReadOnly Property buynow As New SvgImage()
        Friend ReadOnly Property logical As New SvgImage()
    End Module
End Namespace
