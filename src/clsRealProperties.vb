' Holds the settings for one embedded audio player with a text caption stream, and turns them into
' two kinds of text: an HTML fragment that embeds the player with play, stop and pause controls,
' and a SMIL 1.0 document that lays out a caption region and an audio region and plays a text
' stream and an audio file in parallel. The constructor sets every field through its property and
' derives the caption region size from the player size and the caption margins. Callers then
' change properties as needed and call fnHtml01 or one of the fnSmil01 overloads. The generators
' only read properties, so they can be called any number of times and in any order, and each call
' returns a freshly built string.
Option Explicit On
Imports System.Text

''' <summary>
''' Each instance describes one player and shares no state with other instances. The caption region
''' size is computed once in New and is not kept in step with later changes to the player size or
''' the caption margins.
''' </summary>
Public Class clsRealProperties
#Region "Real Properties"
    ''' <summary>
    ''' Backing fields for the properties below; the generator functions read them only through
    ''' those properties, never directly.
    ''' </summary>
    Private _strId As String
    Private _strName As String
    Private _intWidth As Integer
    Private _intHeight As Integer
    Private _strSrc As String
    Private _strType As String
    Private _strControls As String
    Private _strConsole As String
    Private _blnAutostart As Boolean
    Private _blnNologo As Boolean
    Private _blnNojava As Boolean
    Private _strBackgroundcolor As String
    Private _strMediaBackgroundcolor As String
    Private _blnCenter As Boolean
    Private _blnMaintainaspect As Boolean
    Private _blnLoop As Boolean
    Private _intNumloop As Integer
    Private _intTopCaptionMargin As Integer
    Private _intLeftCaptionMargin As Integer
    Private _intHeightCaptionRegion As Integer
    Private _intWidthCaptionRegion As Integer
    ''' <summary>
    ''' The audio region is set to 0 by 0 in New, so by default it takes up no area in the SMIL
    ''' layout.
    ''' </summary>
    Private _intHeightAudioRegion As Integer
    Private _intWidthAudioRegion As Integer
    Private _intTopAudioMargin As Integer
    Private _intLeftAudioMargin As Integer
    Private _strRealTextSrc As String
    Private _strAudioSrc As String
    Private _blnWordWrap As Boolean
    Private _strTitleColor As String
    Private _strTextColor As String
    Private _intTitleSize As Integer
    Private _intTextSize As Integer
    Private _strTitleFontFace As String
    Private _strTextFontFace As String
#End Region
#Region "Real Properties Procedures"
    Public Sub New()
        ' ID and name share one default. fnHtml01 also writes strID into the button scripts as
        ' document.AudioWaspRealPlayer.DoPlay(), so the value must remain usable as a name after
        ' "document." or those scripts break.
        strID = "AudioWaspRealPlayer"
        strName = "AudioWaspRealPlayer"
        ' 360 by 100 is used both as the OBJECT/EMBED size in the HTML and as the root-layout size
        ' in the SMIL.
        intWidth = 360
        intHeight = 100
        strSrc = ""
        strType = "audio/x-pn-realaudio-plugin"
        strControls = "ImageWindow"
        strConsole = "AudioWaspConsole"
        blnAutostart = False
        ' Booleans are later written with Boolean.ToString, so these defaults appear in the markup
        ' as, for example, AUTOSTART="False" and NOLOGO="True".
        blnNologo = True
        blnNojava = False
        strBackgroundcolor = "#000000"
        strMediaBackgroundcolor = "#808080"
        blnCenter = False
        blnMaintainaspect = False
        blnLoop = False
        ' With blnLoop False and intNumloop 1, the markup carries LOOP="False" and NUMLOOP="1".
        intNumloop = 1

        intWidthAudioRegion = 0
        intHeightAudioRegion = 0
        intTopCaptionMargin = 5
        intLeftCaptionMargin = 5
        intTopAudioMargin = 5
        intLeftAudioMargin = 5

        ' Derived here from the values just set: height 100 - 5 * 2 = 90 and width 360 - 5 * 2 =
        ' 350, which leaves the same margin on each side of the caption region. These two lines
        ' must stay after the size and margin assignments above, or they would compute from zeros.
        ' The properties do not recompute this size, so a caller that changes intHeight, intWidth
        ' or a caption margin must also set intHeightCaptionRegion and intWidthCaptionRegion.
        intHeightCaptionRegion = intHeight - intTopCaptionMargin * 2
        intWidthCaptionRegion = intWidth - intLeftCaptionMargin * 2

        ' Both default paths are absolute, sit under the application's start-up folder and use
        ' backslash separators. fnSmil01() writes them as they are, and fnSmil01(theUrl) puts
        ' theUrl in front of them.
        strRealTextSrc = System.Windows.Forms.Application.StartupPath & "\AudioWASPtmp\RealText.rt"

        strAudioSrc = System.Windows.Forms.Application.StartupPath & "\AudioWASPHtml\RealPlayer\RealPlayerTemplate01.MP3"
        blnWordWrap = True
        strTitleColor = "#FFFFFF"
        strTextColor = "#FFFFFF"
        intTitleSize = 5
        intTextSize = 3
        strTitleFontFace = "Arial"
        strTextFontFace = "Arial"

    End Sub
    ''' <summary>
    ''' fnHtml01 reads this in three places: the OBJECT ID, the EMBED ID and each image button's
    ''' onClick script.
    ''' </summary>
    Property strID() As String
        Get
            Return _strId
        End Get
        Set(ByVal Value As String)
            _strId = Value
        End Set
    End Property

    Property strName() As String
        Get
            Return _strName
        End Get
        Set(ByVal Value As String)
            _strName = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes both the player width and the SMIL root-layout width, but leaves
    ''' intWidthCaptionRegion unchanged; intHeight behaves the same way for heights.
    ''' </summary>
    Property intWidth() As Integer
        Get
            Return _intWidth
        End Get
        Set(ByVal Value As Integer)
            _intWidth = Value
        End Set
    End Property

    Property intHeight() As Integer
        Get
            Return _intHeight
        End Get
        Set(ByVal Value As Integer)
            _intHeight = Value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to an empty string, which yields SRC="" in both the PARAM and the EMBED attribute.
    ''' Setting it to Nothing makes fnHtml01 fail at strSrc.ToString.
    ''' </summary>
    Property strSrc() As String
        Get
            Return _strSrc
        End Get
        Set(ByVal Value As String)
            _strSrc = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the main OBJECT/EMBED reads this value. The three button EMBED tags in fnHtml01 carry
    ''' their own fixed TYPE, so changing it here does not change them.
    ''' </summary>
    Property strType() As String
        Get
            Return _strType
        End Get
        Set(ByVal Value As String)
            _strType = Value
        End Set
    End Property

    ''' <summary>
    ''' Applies only to the main player object. The three button objects hard-code PlayOnlyButton,
    ''' StopButton and PauseButton.
    ''' </summary>
    Property strControls() As String
        Get
            Return _strControls
        End Get
        Set(ByVal Value As String)
            _strControls = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the one value written into all four player objects that fnHtml01 emits: the main
    ''' object and the three 25 by 25 button objects, in both their PARAM and EMBED forms.
    ''' </summary>
    Property strConsole() As String
        Get
            Return _strConsole
        End Get
        Set(ByVal Value As String)
            _strConsole = Value
        End Set
    End Property

    Property blnAutostart() As Boolean
        Get
            Return _blnAutostart
        End Get
        Set(ByVal Value As Boolean)
            _blnAutostart = Value
        End Set
    End Property

    Property blnNologo() As Boolean
        Get
            Return _blnNologo
        End Get
        Set(ByVal Value As Boolean)
            _blnNologo = Value
        End Set
    End Property

    Property blnNojava() As Boolean
        Get
            Return _blnNojava
        End Get
        Set(ByVal Value As Boolean)
            _blnNojava = Value
        End Set
    End Property

    ''' <summary>
    ''' The HTML writes this as BACKGROUNDCOLOR, and the SMIL writes it as the root-layout
    ''' background-color.
    ''' </summary>
    Property strBackgroundcolor() As String
        Get
            Return _strBackgroundcolor
        End Get
        Set(ByVal Value As String)
            _strBackgroundcolor = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the SMIL generators read this, as the caption region's background-color; the HTML uses
    ''' strBackgroundcolor instead.
    ''' </summary>
    Property strMediaBackgroundcolor() As String
        Get
            Return _strMediaBackgroundcolor
        End Get
        Set(ByVal Value As String)
            _strMediaBackgroundcolor = Value
        End Set
    End Property

    Property blnCenter() As Boolean
        Get
            Return _blnCenter
        End Get
        Set(ByVal Value As Boolean)
            _blnCenter = Value
        End Set
    End Property

    Property blnMaintainaspect() As Boolean
        Get
            Return _blnMaintainaspect
        End Get
        Set(ByVal Value As Boolean)
            _blnMaintainaspect = Value
        End Set
    End Property

    Property blnLoop() As Boolean
        Get
            Return _blnLoop
        End Get
        Set(ByVal Value As Boolean)
            _blnLoop = Value
        End Set
    End Property

    Property intNumloop() As Integer
        Get
            Return _intNumloop
        End Get
        Set(ByVal Value As Integer)
            _intNumloop = Value
        End Set
    End Property

    Property intTopCaptionMargin() As Integer
        Get
            Return _intTopCaptionMargin
        End Get
        Set(ByVal Value As Integer)
            _intTopCaptionMargin = Value
        End Set
    End Property

    Property intTopAudioMargin() As Integer
        Get
            Return _intTopAudioMargin
        End Get
        Set(ByVal Value As Integer)
            _intTopAudioMargin = Value
        End Set
    End Property

    Property intLeftCaptionMargin() As Integer
        Get
            Return _intLeftCaptionMargin
        End Get
        Set(ByVal Value As Integer)
            _intLeftCaptionMargin = Value
        End Set
    End Property

    Property intLeftAudioMargin() As Integer
        Get
            Return _intLeftAudioMargin
        End Get
        Set(ByVal Value As Integer)
            _intLeftAudioMargin = Value
        End Set
    End Property

    ''' <summary>
    ''' Written straight into the SMIL region height. Nothing checks that it fits within intHeight
    ''' minus the margins, so a value that does not fit is emitted as given.
    ''' </summary>
    Property intHeightCaptionRegion() As Integer
        Get
            Return _intHeightCaptionRegion
        End Get
        Set(ByVal Value As Integer)
            _intHeightCaptionRegion = Value
        End Set
    End Property

    Property intWidthCaptionRegion() As Integer
        Get
            Return _intWidthCaptionRegion
        End Get
        Set(ByVal Value As Integer)
            _intWidthCaptionRegion = Value
        End Set
    End Property

    Property intHeightAudioRegion() As Integer
        Get
            Return _intHeightAudioRegion
        End Get
        Set(ByVal Value As Integer)
            _intHeightAudioRegion = Value
        End Set
    End Property

    ''' <summary>
    ''' Together with intHeightAudioRegion, this sizes the SMIL audio region; both are 0 after New.
    ''' </summary>
    Property intWidthAudioRegion() As Integer
        Get
            Return _intWidthAudioRegion
        End Get
        Set(ByVal Value As Integer)
            _intWidthAudioRegion = Value
        End Set
    End Property


    ''' <summary>
    ''' Becomes the textstream src in the SMIL; the HTML never reads it.
    ''' </summary>
    Property strRealTextSrc() As String
        Get
            Return _strRealTextSrc
        End Get
        Set(ByVal Value As String)
            _strRealTextSrc = Value
        End Set
    End Property

    ''' <summary>
    ''' Becomes the audio src in the SMIL; the HTML player instead plays strSrc.
    ''' </summary>
    Property strAudioSrc() As String
        Get
            Return _strAudioSrc
        End Get
        Set(ByVal Value As String)
            _strAudioSrc = Value
        End Set
    End Property


    Public Property blnWordWrap() As Boolean
        Get
            Return _blnWordWrap
        End Get
        Set(ByVal Value As Boolean)
            _blnWordWrap = Value
        End Set
    End Property

    Public Property strTitleColor() As String
        Get
            Return _strTitleColor
        End Get
        Set(ByVal Value As String)
            _strTitleColor = Value
        End Set
    End Property

    Public Property strTextColor() As String
        Get
            Return _strTextColor
        End Get
        Set(ByVal Value As String)
            _strTextColor = Value
        End Set
    End Property

    Public Property intTitleSize() As Integer
        Get
            Return _intTitleSize
        End Get
        Set(ByVal Value As Integer)
            _intTitleSize = Value
        End Set
    End Property

    Public Property intTextSize() As Integer
        Get
            Return _intTextSize
        End Get
        Set(ByVal Value As Integer)
            _intTextSize = Value
        End Set
    End Property


    Public Property strTitleFontFace() As String
        Get
            Return _strTitleFontFace
        End Get
        Set(ByVal Value As String)
            _strTitleFontFace = Value
        End Set
    End Property

    Public Property strTextFontFace() As String
        Get
            Return _strTextFontFace
        End Get
        Set(ByVal Value As String)
            _strTextFontFace = Value
        End Set
    End Property

#End Region
#Region "HTML code generated by class"
    ''' <summary>
    ''' Builds the HTML in one pass with a StringBuilder. The output is a two-row table: the first
    ''' row holds the main player object, the second holds two alternative sets of play/stop/pause
    ''' controls. A script after the table picks which set to show. Tabs and vbNewLine only make the
    ''' output readable and carry no meaning.
    ''' </summary>
    Function fnHtml01() As String
        Dim theHtml As New StringBuilder

        theHtml.Append("<table cellpadding=""0"" cellspacing=""0"" border=""0"">" & vbNewLine)
        theHtml.Append("<tr>" & vbNewLine)
        theHtml.Append(vbTab & "<td>" & vbNewLine)

        ' Every string property is turned into text with .ToString, so any of them set to Nothing
        ' throws a NullReferenceException instead of producing an empty attribute. Integers and
        ' Booleans print in their default forms, e.g. WIDTH="360" and AUTOSTART="False".
        theHtml.Append(vbTab & vbTab & "<OBJECT ID=""" & strID.ToString & """ NAME=""" & strName.ToString & """ CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" WIDTH=""" & intWidth.ToString & """ HEIGHT=""" & intHeight.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""SRC"" VALUE=""" & strSrc.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""TYPE"" VALUE=""" & strType.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""CONTROLS"" VALUE=""" & strControls.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""CONSOLE"" VALUE=""" & strConsole.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""AUTOSTART"" VALUE=""" & blnAutostart.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""NOLOGO"" VALUE=""" & blnNologo.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""NOJAVA"" VALUE=""" & blnNojava.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""BACKGROUNDCOLOR"" VALUE=""" & strBackgroundcolor.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""CENTER"" VALUE=""" & blnCenter.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""MAINTAINASPECT"" VALUE=""" & blnMaintainaspect.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""LOOP"" VALUE=""" & blnLoop.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<PARAM NAME=""NUMLOOP"" VALUE=""" & intNumloop.ToString & """>" & vbNewLine)
        ' The EMBED repeats the OBJECT's settings as attributes, so a browser that uses EMBED
        ' rather than the OBJECT's PARAM list still receives them. A new setting has to be added
        ' to both lists to reach both kinds of browser.
        theHtml.Append(vbTab & vbTab & vbTab & "    <EMBED " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        ID = """ & strID.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        NAME = """ & strName.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        WIDTH = """ & intWidth.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        HEIGHT = """ & intHeight.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        SRC = """ & strSrc.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        TYPE = """ & strType.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        CONTROLS = """ & strControls.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        CONSOLE=""" & strConsole.ToString & """ " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        AUTOSTART=""" & blnAutostart.ToString & """ " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        NOLOGO=""" & blnNologo.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        NOJAVA=""" & blnNojava.ToString & """ " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        BACKGROUNDCOLOR=""" & strBackgroundcolor.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        CENTER=""" & blnCenter.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        MAINTAINASPECT=""" & blnMaintainaspect.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        LOOP=""" & blnLoop.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        NUMLOOP=""" & intNumloop.ToString & """" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "    >" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        <noembed>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "        </noembed>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "</OBJECT>" & vbTab & vbNewLine)

        theHtml.Append(vbTab & "</td>" & vbNewLine)
        theHtml.Append("</tr>" & vbNewLine)
        theHtml.Append("<tr>" & vbNewLine)
        theHtml.Append(vbTab & "<td>" & vbNewLine)

        ' The first control set, AudioWaspControlsIE, starts hidden. Its image buttons call
        ' DoPlay, DoStop or DoPause on the main object through document.<strID>. The images use
        ' relative file names, so Control-play-off.gif and the other images must be reachable from
        ' the page's folder.
        theHtml.Append(vbTab & vbTab & "<div id=""container"" name=""container"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "<div id=""AudioWaspControlsIE"" name=""AudioWaspControlsIE"" style=""visibility : hidden; z-index : 5; position : relative; top : 0; left : 0; "">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "<FORM name=""AudioWaspControls"">" & vbNewLine)
        ' The mouse-over handlers swap each image by its name attribute (document.AudioWaspPlay
        ' and so on), so these names must match the handlers and stay unique within the page.
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<span onClick=""document." & strID.ToString & ".DoPlay()""><img src=""Control-play-off.gif"" name=""AudioWaspPlay"" onMouseOver=""document.AudioWaspPlay.src='Control-play.gif';"" onMouseOut=""document.AudioWaspPlay.src='Control-play-off.gif';"" alt=""Play""></span> " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<span onClick=""document." & strID.ToString & ".DoStop()""><img src=""Control-stop-off.gif"" name=""AudioWaspStop"" onMouseOver=""document.AudioWaspStop.src='Control-stop.gif';"" onMouseOut=""document.AudioWaspStop.src='Control-stop-off.gif';"" alt=""Stop""></span> " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<span onClick=""document." & strID.ToString & ".DoPause()""><img src=""Control-pause-off.gif"" name=""AudioWaspPause"" onMouseOver=""document.AudioWaspPause.src='Control-pause.gif';"" onMouseOut=""document.AudioWaspPause.src='Control-pause-off.gif';"" alt=""Pause""></span>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "</FORM>" & vbTab & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "</div>" & vbNewLine)
        ' The second set starts visible, with z-index 4 and a relative offset of top : -40. It is
        ' made of three small player objects that draw their own buttons and carry the main
        ' object's CONSOLE value.
        theHtml.Append(vbTab & vbTab & vbTab & "<div id=""AudioWaspControlsNS"" name=""AudioWaspControlsNS"" style=""visibility : visible; z-index : 4; position : relative; top : -40; left : 0;"" >" & vbNewLine)
        ' Each button object is 25 by 25 and has no SRC; its only settings are its fixed CONTROLS
        ' value and the shared CONSOLE.
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "<OBJECT CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" WIDTH=""25"" HEIGHT=""25"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONTROLS"" VALUE=""PlayOnlyButton"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONSOLE"" VALUE=""" & strConsole.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<EMBED " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "TYPE=""audio/x-pn-realaudio-plugin""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WIDTH=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "HEIGHT=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONTROLS=""PlayOnlyButton"" " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONSOLE=""" & strConsole.ToString & """ >" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "</OBJECT>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "<OBJECT CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" WIDTH=""25"" HEIGHT=""25"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONTROLS"" VALUE=""StopButton"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONSOLE"" VALUE=""" & strConsole.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<EMBED " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "TYPE=""audio/x-pn-realaudio-plugin""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WIDTH=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "HEIGHT=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONTROLS=""StopButton"" " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONSOLE=""" & strConsole.ToString & """ >" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "</OBJECT>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "<OBJECT CLASSID=""clsid:CFCDAA03-8BE4-11cf-B84B-0020AFBBCCFA"" WIDTH=""25"" HEIGHT=""25"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONTROLS"" VALUE=""PauseButton"">" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & "<PARAM NAME=""CONSOLE"" VALUE=""" & strConsole.ToString & """>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "<EMBED " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "TYPE=""audio/x-pn-realaudio-plugin""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "WIDTH=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "HEIGHT=""25""" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONTROLS=""PauseButton"" " & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & "CONSOLE=""" & strConsole.ToString & """ >" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & vbTab & "</OBJECT>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & vbTab & "</div>" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "</div>" & vbNewLine)

        theHtml.Append(vbTab & "</td>" & vbNewLine)
        theHtml.Append("</tr>" & vbNewLine)
        theHtml.Append("</table>" & vbTab & vbTab & vbNewLine)

        ' Runs while the page loads. Where document.all exists, it shows the image-button set and
        ' hides the object-button set, reversing their initial visibility. Elsewhere it does
        ' nothing, and the object buttons stay visible. It has to come after the table, because
        ' document.all can only find the two divs once they have been parsed.
        theHtml.Append("<SCRIPT LANGUAGE=""JavaScript"">" & vbNewLine)
        ' The "<!--" and "//-->" lines wrap the script body in an HTML comment, so a browser
        ' without script support does not show it as text.
        theHtml.Append("<!--" & vbNewLine)
        theHtml.Append(vbTab & "if (document.all) {" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "AudioWaspVisibility1 = document.all('AudioWaspControlsIE');" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "AudioWaspVisibility1.style.visibility = 'visible';" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "AudioWaspVisibility2 = document.all('AudioWaspControlsNS');" & vbNewLine)
        theHtml.Append(vbTab & vbTab & "AudioWaspVisibility2.style.visibility = 'hidden';" & vbNewLine)
        theHtml.Append(vbTab & "}" & vbNewLine)
        theHtml.Append("//-->" & vbNewLine)
        theHtml.Append("</SCRIPT>" & vbNewLine)

        Return theHtml.ToString

    End Function

#End Region
#Region "SMIL code generated by class"
    ''' <summary>
    ''' Writes a SMIL document whose layout has a root the size of the player, a caption region and
    ''' an audio region, and whose body plays the text stream and the audio together. With the
    ''' defaults the root is 360 by 100 on #000000, the caption region is 350 by 90 at top 5 and
    ''' left 5 on #808080, and the audio region is 0 by 0 at top 5 and left 5. Both source paths are
    ''' written exactly as stored.
    ''' </summary>
    Function fnSmil01() As String
        Dim theSmil As New StringBuilder

        theSmil.Append("<smil>" & vbNewLine)
        theSmil.Append(vbTab & "<head>" & vbNewLine)
        theSmil.Append(vbTab & vbTab & "<layout>" & vbNewLine)

        theSmil.Append(vbTab & vbTab & vbTab & "<root-layout height=""" & intHeight.ToString & """ width=""" & intWidth.ToString & """ background-color=""" & strBackgroundcolor.ToString & """ title=""AudioWasp SMIL 1.0"" /> " & vbNewLine)
        ' The caption region has z-index 12 and the audio region has z-index 3, so wherever the
        ' two overlap the caption region is drawn on top.
        theSmil.Append(vbTab & vbTab & vbTab & "<region id=""AudioWaspCaptionRegion"" height=""" & intHeightCaptionRegion.ToString & """ width=""" & intWidthCaptionRegion.ToString & """ background-color=""" & strMediaBackgroundcolor.ToString & """ top=""" & intTopCaptionMargin.ToString & """ left=""" & intLeftCaptionMargin.ToString & """ z-index=""12"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & vbTab & "<region id=""AudioWaspAudioRegion"" width=""" & intWidthAudioRegion.ToString & """ height=""" & intHeightAudioRegion.ToString & """ top=""" & intTopAudioMargin.ToString & """ left=""" & intLeftAudioMargin.ToString & """ z-index=""3"" /> " & vbNewLine)

        theSmil.Append(vbTab & vbTab & "</layout>" & vbNewLine)
        theSmil.Append(vbTab & "</head>" & vbNewLine)
        theSmil.Append(vbTab & "<body>" & vbNewLine)
        theSmil.Append(vbTab & vbTab & "<par>" & vbNewLine)
        ' Inside par both children start together. The textstream gets an explicit begin of 0.00s
        ' and the audio gets none, so both start when the par starts.
        theSmil.Append(vbTab & vbTab & vbTab & "<textstream src=""" & strRealTextSrc.ToString & """ region=""AudioWaspCaptionRegion"" begin=""0.00s"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & vbTab & "<audio src=""" & strAudioSrc.ToString & """ region=""AudioWaspAudioRegion"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & "</par>" & vbNewLine)
        theSmil.Append(vbTab & "</body>" & vbNewLine)
        theSmil.Append("</smil>" & vbNewLine)


        Return theSmil.ToString

    End Function

    ''' <summary>
    ''' Produces the same document as fnSmil01(), except that theUrl, after the slash check below,
    ''' is placed in front of strRealTextSrc and strAudioSrc. For example, theUrl "media" with a
    ''' stored audio path "clip.mp3" becomes "media/" and yields src="media/clip.mp3".
    ''' </summary>
    Function fnSmil01(ByVal theUrl As String) As String
        Dim theSmil As New StringBuilder

        ' Adds a closing "/" unless theUrl already ends in "/" or "\", so "media" becomes
        ' "media/". An empty theUrl is left empty. A Nothing theUrl fails on .Length.
        If theUrl.Length > 0 AndAlso (Mid$(theUrl, theUrl.Length, 1) <> "/" And Mid$(theUrl, theUrl.Length, 1) <> "\") Then
            ' Mid$ counts from 1, so Mid$(theUrl, theUrl.Length, 1) is the last character. Both
            ' tests read that same character, so the plain And between them causes no extra
            ' failure.
            theUrl = theUrl & "/"
        End If

        theSmil.Append("<smil>" & vbNewLine)
        theSmil.Append(vbTab & "<head>" & vbNewLine)
        theSmil.Append(vbTab & vbTab & "<layout>" & vbNewLine)

        ' These layout lines are identical to those in the parameterless overload; a change to one
        ' must be copied to the other to keep the two outputs matching.
        theSmil.Append(vbTab & vbTab & vbTab & "<root-layout height=""" & intHeight.ToString & """ width=""" & intWidth.ToString & """ background-color=""" & strBackgroundcolor.ToString & """ title=""AudioWasp SMIL 1.0"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & vbTab & "<region id=""AudioWaspCaptionRegion"" height=""" & intHeightCaptionRegion.ToString & """ width=""" & intWidthCaptionRegion.ToString & """ background-color=""" & strMediaBackgroundcolor.ToString & """ top=""" & intTopCaptionMargin.ToString & """ left=""" & intLeftCaptionMargin.ToString & """ z-index=""12"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & vbTab & "<region id=""AudioWaspAudioRegion"" width=""" & intWidthAudioRegion.ToString & """ height=""" & intHeightAudioRegion.ToString & """ top=""" & intTopAudioMargin.ToString & """ left=""" & intLeftAudioMargin.ToString & """ z-index=""3"" /> " & vbNewLine)

        theSmil.Append(vbTab & vbTab & "</layout>" & vbNewLine)
        theSmil.Append(vbTab & "</head>" & vbNewLine)
        theSmil.Append(vbTab & "<body>" & vbNewLine)
        theSmil.Append(vbTab & vbTab & "<par>" & vbNewLine)
        ' The stored paths are joined to theUrl as they are. A stored path that already begins
        ' with "/" or "\" therefore ends up with two separators, and with an empty theUrl the
        ' result equals the parameterless overload's output.
        theSmil.Append(vbTab & vbTab & vbTab & "<textstream src=""" & theUrl & strRealTextSrc.ToString & """ region=""AudioWaspCaptionRegion"" begin=""0.00s"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & vbTab & "<audio src=""" & theUrl & strAudioSrc.ToString & """ region=""AudioWaspAudioRegion"" /> " & vbNewLine)
        theSmil.Append(vbTab & vbTab & "</par>" & vbNewLine)
        theSmil.Append(vbTab & "</body>" & vbNewLine)
        theSmil.Append("</smil>" & vbNewLine)

        Return theSmil.ToString

    End Function

#End Region

End Class
