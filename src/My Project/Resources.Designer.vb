'------------------------------------------------------------------------------
' Resources.resx の厳密に型指定されたリソース クラスです。
'------------------------------------------------------------------------------

Namespace My.Resources

    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MemoCalc.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property pridalin() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pridalin"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
