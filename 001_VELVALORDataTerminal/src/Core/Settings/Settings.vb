' Reads and writes two XML settings files in the application folder: config.cfg becomes an
' AppSettings and zebra.cfg becomes a ZebraSettings, each stored as attributes of one Settings
' element under a fixed root element. The Load functions give every absent attribute a default and
' fall back to a whole default object when the file is missing or anything throws, so they never
' raise. The Save subs rebuild each file from scratch out of Current.AppSettings and
' Current.ZebraSettings, using the same attribute names the Load functions look for. A save
' therefore needs the matching Current object to be set, since it reads every property from it.
Imports VELVALOR.Net.Tcp
Imports VELVALOR.Data
Imports System.IO
Namespace Core.Settings
''' <summary>
''' Has only Shared members and keeps no state of its own; all values come from the files or from
''' Current.
''' </summary>
Public Class UI

    ''' <summary>
    ''' Has three exits: all attributes read, file absent, or an exception. The last two return
    ''' identical defaults (port 9999, UserID -1, Sklad 1, AutoConfirmOnePieceOfGood True, delimiter
    ''' ",", every position 4), so a default changed in one attribute Else branch must also be
    ''' changed in both fallback constructor calls.
    ''' </summary>
    Public Shared Function LoadAppSettings() As AppSettings
        Dim oXmlDoc As New System.Xml.XmlDocument
        Try
            Dim bAskForUserBarCodes As Boolean
            Dim sCSVDelimiter As String
            Dim bEnableCreatePhysicalInventory As Boolean
            Dim bEnableCreatePhysicalInventoryItem As Boolean
            Dim bLogOutUserAfterAppEnd As Boolean
            Dim iSklad As Integer
            Dim sTerminalName As String
            Dim iUserID As Integer
            Dim sUserName As String
            Dim sWebsServicePassword As String
            Dim iWebServiceTCPPort As Integer
            Dim sWebServiceHostName As String
            ' File.Exists keeps a missing file on the default path without going through the
            ' Catch; a malformed file still throws from Load and ends in the Catch.
            If File.Exists(Current.ApplicationPath & "\config.cfg") Then
                oXmlDoc.Load(Current.ApplicationPath & "\config.cfg")

                ' Each setting first takes its default, then the attribute value if the attribute
                ' exists; the Else branch restates the same default.
                sWebServiceHostName = ""
                ' If the VELVALOR.DataTerminal root or its Settings child is absent,
                ' SelectSingleNode gives Nothing and the chained call throws into the Catch.
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServiceHostName") IsNot Nothing Then
                    sWebServiceHostName = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServiceHostName").Value
                Else
                    sWebServiceHostName = ""
                End If
                iWebServiceTCPPort = 9999
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServiceTCPPort") IsNot Nothing Then
                    ' The attribute text is converted to Integer implicitly; a value such as "abc"
                    ' throws, and the Catch then drops every value read so far, the host name
                    ' included, and returns the full default set.
                    iWebServiceTCPPort = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServiceTCPPort").Value
                Else
                    iWebServiceTCPPort = 9999
                End If
                sWebsServicePassword = ""
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServicePassword") IsNot Nothing Then
                    sWebsServicePassword = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("WebServicePassword").Value
                Else
                    sWebsServicePassword = ""
                End If
                sUserName = ""
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("UserName") IsNot Nothing Then
                    sUserName = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("UserName").Value
                Else
                    sUserName = ""
                End If
                ' -1 is the UserID used when none is stored, here and in both fallback
                ' constructions.
                iUserID = -1
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("UserID") IsNot Nothing Then
                    iUserID = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("UserID").Value
                Else
                    iUserID = -1
                End If
                iSklad = 1
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("Sklad") IsNot Nothing Then
                    iSklad = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("Sklad").Value
                Else
                    iSklad = 1
                End If
                bLogOutUserAfterAppEnd = False
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("LogOutUserAfterAppEnd") IsNot Nothing Then
                    ' The implicit String-to-Boolean conversion reads the "True"/"False" text that
                    ' SaveAppSettings writes; unconvertible text throws into the Catch.
                    bLogOutUserAfterAppEnd = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("LogOutUserAfterAppEnd").Value
                Else
                    bLogOutUserAfterAppEnd = False
                End If
                ' The local named for physical inventory is filled from the DisableSleepMode
                ' attribute and passed in the DisableSleepMode constructor slot, so it carries
                ' that setting whatever its name says.
                bEnableCreatePhysicalInventory = False
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("DisableSleepMode") IsNot Nothing Then
                    bEnableCreatePhysicalInventory = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("DisableSleepMode").Value
                Else
                    bEnableCreatePhysicalInventory = False
                End If
                ' Likewise this local carries AutoConfirmOnePieceOfGood, the only Boolean setting
                ' here that defaults to True.
                bEnableCreatePhysicalInventoryItem = True
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("AutoConfirmOnePieceOfGood") IsNot Nothing Then
                    bEnableCreatePhysicalInventoryItem = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("AutoConfirmOnePieceOfGood").Value
                Else
                    bEnableCreatePhysicalInventoryItem = True
                End If
                ' A present attribute is used as written, with no trimming or length check, so a
                ' multi-character value becomes the delimiter unchanged.
                sCSVDelimiter = ","
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("CSVDelimiter") IsNot Nothing Then
                    sCSVDelimiter = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("CSVDelimiter").Value
                Else
                    sCSVDelimiter = ","
                End If
                ' The four position settings use CInt on the text; "4.6" rounds to 5, while
                ' non-numeric text throws into the Catch.
                Dim iPoziceUzivatele As Integer = 4
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PoziceUzivatele") IsNot Nothing Then
                    iPoziceUzivatele = CInt(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PoziceUzivatele").Value)
                Else
                    iPoziceUzivatele = 4
                End If
                Dim iPozicePrijemka As Integer = 4
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PozicePrijemka") IsNot Nothing Then
                    iPozicePrijemka = CInt(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PozicePrijemka").Value)
                Else
                    iPozicePrijemka = 4
                End If
                Dim iPozicePredprijemka As Integer = 4
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PozicePredprijemka") IsNot Nothing Then
                    iPozicePredprijemka = CInt(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PozicePredprijemka").Value)
                Else
                    iPozicePredprijemka = 4
                End If
                Dim iPoziceExpedice As Integer = 4
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PoziceExpedice") IsNot Nothing Then
                    iPoziceExpedice = CInt(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PoziceExpedice").Value)
                Else
                    iPoziceExpedice = 4
                End If
                sTerminalName = ""
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("TerminalName") IsNot Nothing Then
                    sTerminalName = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("TerminalName").Value
                Else
                    sTerminalName = ""
                End If
                bAskForUserBarCodes = False
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("EnableUserDefinedBarCodes") IsNot Nothing Then
                    bAskForUserBarCodes = CBool(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("EnableUserDefinedBarCodes").Value)
                Else
                    bAskForUserBarCodes = False
                End If
                Dim bPrijemkaObjednavky As Boolean = False
                If oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PrijemkaObjednavky") IsNot Nothing Then
                    bPrijemkaObjednavky = CBool(oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal").SelectSingleNode("Settings").Attributes.ItemOf("PrijemkaObjednavky").Value)
                Else
                    bPrijemkaObjednavky = False
                End If

                ' Arguments are positional and must follow the constructor's order exactly; for
                ' example the eighth slot is DisableSleepMode and the ninth is
                ' AutoConfirmOnePieceOfGood, and swapping two of the same type still compiles.
                Return New AppSettings(sWebServiceHostName, _
                               iWebServiceTCPPort, _
                               sWebsServicePassword, _
                               sUserName, _
                               iUserID, _
                               iSklad, _
                               bLogOutUserAfterAppEnd, _
                               bEnableCreatePhysicalInventory, _
                               bEnableCreatePhysicalInventoryItem, _
                               sCSVDelimiter, _
                               iPoziceUzivatele, _
                               iPozicePrijemka, _
                               iPozicePredprijemka, _
                               iPoziceExpedice, _
                               sTerminalName, _
                               bAskForUserBarCodes, bPrijemkaObjednavky)
            Else
                ' Missing file: the same defaults as the attribute Else branches, in constructor
                ' order.
                Return New AppSettings("", _
                               9999, _
                               "", _
                               "", _
                               -1, _
                               1, _
                               False, _
                               False, _
                              True, _
                              ",", _
                             4, _
                             4, _
                               4, _
                            4, _
                               "", False, False)
            End If
        Catch ex As Exception
            ' Malformed XML, a missing element or a failed conversion all land here; values
            ' already read are dropped, never merged with the defaults.
            Return New AppSettings("", _
                           9999, _
                           "", _
                           "", _
                           -1, _
                           1, _
                           False, _
                           False, _
                          True, _
                          ",", _
                         4, _
                         4, _
                           4, _
                        4, _
                           "", False, False)
        End Try
    End Function

    ''' <summary>
    ''' Builds a new document instead of editing the existing one, so anything in config.cfg that is
    ''' not written below is lost on save. There is no Try, so a failure in Save, or
    ''' Current.AppSettings being Nothing, reaches the caller.
    ''' </summary>
    Public Shared Sub SaveAppSettings()
        Dim oXmlDoc As New System.Xml.XmlDocument
        Dim oDeclaration As System.Xml.XmlDeclaration
        ' With encoding and standalone passed as Nothing, the declaration carries only the
        ' version.
        oDeclaration = oXmlDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)
        oXmlDoc.AppendChild(oDeclaration)

        Dim root As System.Xml.XmlElement = oXmlDoc.CreateElement("VELVALOR.DataTerminal")
        ' The root and Settings names must match the paths LoadAppSettings selects, or the next
        ' load throws and falls back to all defaults.
        oXmlDoc.AppendChild(root)

        Dim settings As System.Xml.XmlNode = oXmlDoc.CreateElement("Settings")
        root.AppendChild(settings)

        Dim attr As System.Xml.XmlAttribute
        attr = oXmlDoc.CreateAttribute("WebServiceHostName")
        attr.Value = Current.AppSettings.WebServiceHostName
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("WebServiceTCPPort")
        ' Integers and Booleans become text implicitly here and through CStr further down; both
        ' give text such as "9999" or "True" that the Load conversions read back.
        attr.Value = Current.AppSettings.WebServiceTCPPort
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("WebServicePassword")
        attr.Value = Current.AppSettings.WebServicePassword
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("UserName")
        attr.Value = Current.AppSettings.UserName
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("UserID")
        attr.Value = Current.AppSettings.UserID
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("Sklad")
        attr.Value = Current.AppSettings.Sklad
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("LogOutUserAfterAppEnd")
        attr.Value = Current.AppSettings.LogOutUserAfterAppEnd
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("DisableSleepMode")
        ' LoadAppSettings reads this attribute back into the DisableSleepMode slot, through a
        ' local with a different name.
        attr.Value = Current.AppSettings.DisableSleepMode
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("AutoConfirmOnePieceOfGood")
        attr.Value = Current.AppSettings.AutoConfirmOnePieceOfGood
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("CSVDelimiter")
        attr.Value = Current.AppSettings.CSVDelimiter
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PoziceUzivatele")
        attr.Value = CStr(Current.AppSettings.PoziceUzivatele)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PozicePrijemka")
        attr.Value = CStr(Current.AppSettings.PozicePrijemka)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PozicePredprijemka")
        attr.Value = CStr(Current.AppSettings.PozicePredprijemka)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PoziceExpedice")
        attr.Value = CStr(Current.AppSettings.PoziceExpedice)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("TerminalName")
        attr.Value = CStr(Current.AppSettings.TerminalName)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("EnableUserDefinedBarCodes")
        attr.Value = CStr(Current.AppSettings.EnableUserDefinedBarCodes)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PrijemkaObjednavky")
        attr.Value = CStr(Current.AppSettings.PrijemkaObjednavky)
        settings.Attributes.Append(attr)

        ' Save overwrites config.cfg in place.
        oXmlDoc.Save(Current.ApplicationPath & "\config.cfg")
    End Sub

    ''' <summary>
    ''' Fills a fresh ZebraSettings from zebra.cfg, setting every property from its attribute or
    ''' from an Else default. A missing file or any exception returns a ZebraSettings holding only
    ''' its field initializers instead.
    ''' </summary>
    Public Shared Function LoadZebraSettings() As ZebraSettings
        Dim oXmlDoc As New System.Xml.XmlDocument
        Try
            If File.Exists(Current.ApplicationPath & "\zebra.cfg") Then
                oXmlDoc.Load(Current.ApplicationPath & "\zebra.cfg")
                Dim oZebraSettings As New ZebraSettings
                ' CBool on text that is not a Boolean throws, and the Catch then returns the
                ' initializer defaults for every property, not just this one.
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("CodaBar_Enable") IsNot Nothing Then
                    oZebraSettings.CodaBar = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("CodaBar_Enable").Value)
                Else
                    oZebraSettings.CodaBar = False
                End If
                ' The Else defaults do not all match the field initializers: with the file present
                ' but Code11_Enable absent, Code11 becomes False, while with no file at all it
                ' stays True from the initializer; Code39 behaves the same way.
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code11_Enable") IsNot Nothing Then
                    oZebraSettings.Code11 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code11_Enable").Value)
                Else
                    oZebraSettings.Code11 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code39_Enable") IsNot Nothing Then
                    oZebraSettings.Code39 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code39_Enable").Value)
                Else
                    oZebraSettings.Code39 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code93_Enable") IsNot Nothing Then
                    oZebraSettings.Code93 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code93_Enable").Value)
                Else
                    oZebraSettings.Code93 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code128_Enable") IsNot Nothing Then
                    oZebraSettings.Code128 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("Code128_Enable").Value)
                Else
                    oZebraSettings.Code128 = True
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("EAN8_Enable") IsNot Nothing Then
                    oZebraSettings.EAN8 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("EAN8_Enable").Value)
                Else
                    oZebraSettings.EAN8 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("EAN13_Enable") IsNot Nothing Then
                    oZebraSettings.EAN13 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("EAN13_Enable").Value)
                Else
                    oZebraSettings.EAN13 = True
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("I25_Enable") IsNot Nothing Then
                    ' The InterLeaved2of5 property is stored under the I25_Enable attribute, so
                    ' renaming one side means changing this line and SaveZebraSettings together.
                    oZebraSettings.InterLeaved2of5 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("I25_Enable").Value)
                Else
                    oZebraSettings.InterLeaved2of5 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCA_Enable") IsNot Nothing Then
                    oZebraSettings.UPC_A = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCA_Enable").Value)
                Else
                    oZebraSettings.UPC_A = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCE0_Enable") IsNot Nothing Then
                    oZebraSettings.UPC_E0 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCE0_Enable").Value)
                Else
                    oZebraSettings.UPC_E0 = False
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCE1_Enable") IsNot Nothing Then
                    oZebraSettings.UPC_E1 = CBool(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("UPCE1_Enable").Value)
                Else
                    oZebraSettings.UPC_E1 = False
                End If

                ' BeepFreq and PoziceIDDokladu fall back to the same 2470 and 4 as the field
                ' initializers, so for these two the file-present and file-missing paths agree.
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("BeepFreq") IsNot Nothing Then
                    oZebraSettings.BeepFrequency = CInt(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("BeepFreq").Value)
                Else
                    oZebraSettings.BeepFrequency = 2470
                End If
                If oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("PoziceIDDokladu") IsNot Nothing Then
                    oZebraSettings.PoziceCteniIDDokladu = CInt(oXmlDoc.SelectSingleNode("Ixleza.MobileClient").SelectSingleNode("Settings").Attributes.ItemOf("PoziceIDDokladu").Value)
                Else
                    oZebraSettings.PoziceCteniIDDokladu = 4
                End If
                Return oZebraSettings
            Else
                Return New ZebraSettings()
            End If
        Catch ex As Exception
            Return New ZebraSettings()
        End Try
    End Function

    ''' <summary>
    ''' Writes all thirteen properties of Current.ZebraSettings to zebra.cfg, replacing the file,
    ''' under the attribute names LoadZebraSettings reads; there is no Try, so failures reach the
    ''' caller.
    ''' </summary>
    Public Shared Sub SaveZebraSettings()
        Dim oXmlDoc As New System.Xml.XmlDocument
        Dim oDeclaration As System.Xml.XmlDeclaration
        oDeclaration = oXmlDoc.CreateXmlDeclaration("1.0", Nothing, Nothing)
        oXmlDoc.AppendChild(oDeclaration)

        ' This root name must match the one LoadZebraSettings selects, and it differs from the
        ' root used in config.cfg.
        Dim root As System.Xml.XmlElement = oXmlDoc.CreateElement("Ixleza.MobileClient")
        oXmlDoc.AppendChild(root)

        Dim settings As System.Xml.XmlNode = oXmlDoc.CreateElement("Settings")
        root.AppendChild(settings)

        Dim attr As System.Xml.XmlAttribute
        attr = oXmlDoc.CreateAttribute("CodaBar_Enable")
        attr.Value = CStr(Current.ZebraSettings.CodaBar)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("Code11_Enable")
        attr.Value = CStr(Current.ZebraSettings.Code11)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("Code39_Enable")
        attr.Value = CStr(Current.ZebraSettings.Code39)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("Code93_Enable")
        attr.Value = CStr(Current.ZebraSettings.Code93)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("Code128_Enable")
        attr.Value = CStr(Current.ZebraSettings.Code128)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("EAN8_Enable")
        attr.Value = CStr(Current.ZebraSettings.EAN8)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("EAN13_Enable")
        attr.Value = CStr(Current.ZebraSettings.EAN13)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("I25_Enable")
        attr.Value = CStr(Current.ZebraSettings.InterLeaved2of5)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("UPCA_Enable")
        attr.Value = CStr(Current.ZebraSettings.UPC_A)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("UPCE0_Enable")
        attr.Value = CStr(Current.ZebraSettings.UPC_E0)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("UPCE1_Enable")
        attr.Value = CStr(Current.ZebraSettings.UPC_E1)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("BeepFreq")
        attr.Value = CStr(Current.ZebraSettings.BeepFrequency)
        settings.Attributes.Append(attr)
        attr = oXmlDoc.CreateAttribute("PoziceIDDokladu")
        attr.Value = CStr(Current.ZebraSettings.PoziceCteniIDDokladu)
        settings.Attributes.Append(attr)

        ' Save overwrites zebra.cfg in place.
        oXmlDoc.Save(Current.ApplicationPath & "\zebra.cfg")
    End Sub

End Class

''' <summary>
''' Mutable holder of Boolean flags named after barcode symbologies, plus two integers; its field
''' initializers are what a caller gets when zebra.cfg is missing or unreadable.
''' </summary>
Public Class ZebraSettings
    Private iCodaBar As Boolean = False
    ''' <summary>
    ''' Code11 and Code39 start True here, while LoadZebraSettings sets them False when the file
    ''' exists but lacks their attributes.
    ''' </summary>
    Private iCode11 As Boolean = True
    Private iCode39 As Boolean = True
    Private iCode93 As Boolean = False
    Private iCode128 As Boolean = True
    Private iEAN8 As Boolean = False
    Private iEAN13 As Boolean = True
    Private iInterLeaved2of5 As Boolean = False
    Private iUPC_A As Boolean = False
    Private iUPC_E0 As Boolean = False
    Private iUPC_E1 As Boolean = False
    ''' <summary>
    ''' 2470 and 4 match the loader's Else defaults for BeepFreq and PoziceIDDokladu.
    ''' </summary>
    Private iBeepFrequency As Integer = 2470
    Private iPoziceCteniIDDokladu As Integer = 4


    Public Property PoziceCteniIDDokladu() As Integer
        Get
            Return Me.iPoziceCteniIDDokladu
        End Get
        Set(ByVal Value As Integer)
            Me.iPoziceCteniIDDokladu = Value
        End Set
    End Property

    Public Property BeepFrequency() As Integer
        Get
            Return Me.iBeepFrequency
        End Get
        Set(ByVal Value As Integer)
            Me.iBeepFrequency = Value
        End Set
    End Property

    Public Property CodaBar() As Boolean
        Get
            Return Me.iCodaBar
        End Get
        Set(ByVal Value As Boolean)
            Me.iCodaBar = Value
        End Set
    End Property

    Public Property Code11() As Boolean
        Get
            Return Me.iCode11
        End Get
        Set(ByVal Value As Boolean)
            Me.iCode11 = Value
        End Set
    End Property

    Public Property Code39() As Boolean
        Get
            Return Me.iCode39
        End Get
        Set(ByVal Value As Boolean)
            Me.iCode39 = Value
        End Set
    End Property

    Public Property Code93() As Boolean
        Get
            Return Me.iCode93
        End Get
        Set(ByVal Value As Boolean)
            Me.iCode93 = Value
        End Set
    End Property

    Public Property Code128() As Boolean
        Get
            Return Me.iCode128
        End Get
        Set(ByVal Value As Boolean)
            Me.iCode128 = Value
        End Set
    End Property

    Public Property EAN8() As Boolean
        Get
            Return Me.iEAN8
        End Get
        Set(ByVal Value As Boolean)
            Me.iEAN8 = Value
        End Set
    End Property

    Public Property EAN13() As Boolean
        Get
            Return Me.iEAN13
        End Get
        Set(ByVal Value As Boolean)
            Me.iEAN13 = Value
        End Set
    End Property

    Public Property InterLeaved2of5() As Boolean
        Get
            Return Me.iInterLeaved2of5
        End Get
        Set(ByVal Value As Boolean)
            Me.iInterLeaved2of5 = Value
        End Set
    End Property

    Public Property UPC_A() As Boolean
        Get
            Return Me.iUPC_A
        End Get
        Set(ByVal Value As Boolean)
            Me.iUPC_A = Value
        End Set
    End Property

    Public Property UPC_E0() As Boolean
        Get
            Return Me.iUPC_E0
        End Get
        Set(ByVal Value As Boolean)
            Me.iUPC_E0 = Value
        End Set
    End Property

    Public Property UPC_E1() As Boolean
        Get
            Return Me.iUPC_E1
        End Get
        Set(ByVal Value As Boolean)
            Me.iUPC_E1 = Value
        End Set
    End Property
End Class

''' <summary>
''' The terminal's settings from config.cfg; only the logged-in user changes while the program runs.
''' </summary>
Public Class AppSettings
    ''' <summary>
    ''' ReadOnly auto-properties can be assigned only in the constructor, so changing any of them
    ''' means building a new AppSettings.
    ''' </summary>
    Public ReadOnly Property WebServiceHostName As String
    Public ReadOnly Property WebServiceTCPPort As Integer
    Public ReadOnly Property WebServicePassword As String
    Public Property UserName As String
    Public Property UserID As Integer
    Public ReadOnly Property Sklad As Integer
    Public ReadOnly Property LogOutUserAfterAppEnd As Boolean
    Public ReadOnly Property DisableSleepMode As Boolean
    Public ReadOnly Property AutoConfirmOnePieceOfGood As Boolean
    Public ReadOnly Property CSVDelimiter As String
    Public ReadOnly Property PoziceUzivatele As Integer
    Public ReadOnly Property PozicePrijemka As Integer
    Public ReadOnly Property PozicePredprijemka As Integer
    Public ReadOnly Property PoziceExpedice As Integer
    Public ReadOnly Property TerminalName As String
    Public ReadOnly Property EnableUserDefinedBarCodes As Boolean
    Public ReadOnly Property PrijemkaObjednavky As Boolean

    ''' <summary>
    ''' Stores every argument unchanged with no validation, so a port of 0 or a negative Sklad is
    ''' kept as given. LoadAppSettings passes 17 positional arguments in this order.
    ''' </summary>
    Public Sub New(ByVal WebServiceHostName As String, _
                   ByVal WebServiceTCPPort As Integer, _
                   ByVal WebServicePassword As String, _
                   ByVal UserName As String, _
                   ByVal UserID As Integer, _
                   ByVal Sklad As Integer, _
                   ByVal LogOutUserAfterAppEnd As Boolean, _
                   ByVal DisableSleepMode As Boolean, _
                   ByVal AutoConfirmOnePieceOfGood As Boolean, _
                   ByVal CSVDelimiter As String, _
                   ByVal PoziceUzivatele As Integer, _
                   ByVal PozicePrijemka As Integer, _
                   ByVal PozicePredprijemka As Integer, _
                   ByVal PoziceExpedice As Integer, _
                   ByVal TerminalName As String, _
                   ByVal EnableUserDefinedBarCodes As Boolean, _
                   ByVal PrijemkaObjednavky As Boolean)
        Me.WebServiceHostName = WebServiceHostName
        Me.WebServiceTCPPort = WebServiceTCPPort
        Me.WebServicePassword = WebServicePassword
        Me.UserName = UserName
        Me.UserID = UserID
        Me.Sklad = Sklad
        Me.LogOutUserAfterAppEnd = LogOutUserAfterAppEnd
        Me.DisableSleepMode = DisableSleepMode
        Me.AutoConfirmOnePieceOfGood = AutoConfirmOnePieceOfGood
        Me.CSVDelimiter = CSVDelimiter
        Me.PoziceUzivatele = PoziceUzivatele
        Me.PozicePrijemka = PozicePrijemka
        Me.PozicePredprijemka = PozicePredprijemka
        Me.PoziceExpedice = PoziceExpedice
        Me.TerminalName = TerminalName
        Me.EnableUserDefinedBarCodes = EnableUserDefinedBarCodes
        Me.PrijemkaObjednavky = PrijemkaObjednavky
    End Sub
End Class
End Namespace
