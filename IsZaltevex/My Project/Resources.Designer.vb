Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Stark typisierte Ressourcenklasse für die Bilder aus Resources.resx (Platzhalterbilder im Ordner Resources).
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        '''<summary>
        '''  Gibt die zwischengespeicherte ResourceManager-Instanz zurück, die von dieser Klasse verwendet wird.
        '''</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("IsZaltevex.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property grün() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("grün"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gelb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("gelb"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property rot() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("rot"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PDF_Anzeigen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PDF_Anzeigen"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Log_Anzeigen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Log_Anzeigen"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ZUSA_Bearbeiten() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ZUSA_Bearbeiten"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Daten_entdichten_klein() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Daten_entdichten_klein"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Daten_verdichten_klein() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Daten_verdichten_klein"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Sperren_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Sperren_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Entsperren_32() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Entsperren_32"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
