' Holds program-wide shared state with no logic of its own: the startup form, XML document
' objects, an update flag, color settings and DPI scales, all readable from anywhere in the
' project without qualification.
Option Explicit On

Imports TALNOREL_ClassLibrary.Basic

Module Module1

    '起動直後のフォーム
    Public frm1 As frmMain


    'XMLファイル
    Public kinenbiXmlFile As String
    ''' <summary>
    ''' These are single shared instances, so every caller works on the same document and node
    ''' objects.
    ''' </summary>
    Public xmlDoc As System.Xml.XmlDocument
    Public xmlRoot As System.Xml.XmlElement
    Public xmlNode As System.Xml.XmlElement
    Public xmlText As System.Xml.XmlText

    Public updateSw As Boolean

    '-------------------------------------------
    '   カラー設定
    '-------------------------------------------
    Public MainBgColor As Color

    Public BaseColor As Color
    Public BaseMiddleColor As Color
    Public BaseMiddleColor2 As Color
    Public BaseLightColor As Color

    '------------------------------------------------
    '解像度とDPIモードの取得(起動時のみ)
    '------------------------------------------------
    Public perDPIX As Single
    Public perDPIY As Single

End Module
