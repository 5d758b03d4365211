''' <summary>
''' Opcije QR koda (razina ispravka greške, tihi rub, format slike) koje nosi cls_rest_QRCODE_RACUN.
''' Slike QR kodova za ispis su u mod_QRCODE.IMAGE_FOR_PRINT.vb.
''' </summary>
Partial Public Module mod_QRCODE

    Public Enum Enum_QrCode_CORRECTION_LEVEL
        L = 0
        M = 1
        Q = 2
        H = 3
    End Enum

    Public Enum Enum_QrCode_QIUET_ZONE_MODULES
        Zero = 0
        Two = 2
        Four = 4
    End Enum

    Public Enum Enum_QrCode_IMAGE_FORMAT
        PNG = 0
        JPEG = 1
        BMP = 2
    End Enum

End Module
