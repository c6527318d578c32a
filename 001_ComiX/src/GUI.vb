' A Windows Forms viewer that shows one daily comic strip GIF at a time, chosen by name in tsCB
' and by date in MC, downloading each strip once into a cache folder under the application folder
' and loading it from there afterwards. Any change of strip or date goes through MC_ValueChanged,
' which clears the picture and status bar and maps the chosen name to a caption, a web code and a
' cache folder for GetComics. GetComics builds the file name and paths, calls DDL to fetch a
' missing file, then shows the image and resizes the form. The Back and Next buttons, their menu
' items and the slideshow timer all step MC one day at a time and rely on tsFileName being left
' empty when no strip was shown. Window, selection and network settings come from settings.ini
' through iSet at load, and part of them is written back at close. Many methods wrap their work in
' a Try whose Catch does nothing, so most failures show only as an empty picture or status bar.
Imports System
Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports System.Diagnostics.Process
Imports Microsoft.VisualBasic
Imports System.Object
Imports System.EventArgs
Imports System.Data

Imports INISettings
Imports System.Drawing

''' <summary>
''' The form keeps the settings file, the request and response of the latest download, and the
''' network options read at load in fields, so DDL can use them without taking them as parameters.
''' </summary>
Public Class GUI

    'Variables
    Private iSet As New INIFile(Application.StartupPath & "\settings.ini")

    ''' <summary>
    ''' URLReq and URLRes hold the request and response of the latest DDL call; URLRes keeps its
    ''' value after the call ends, and DDL's Catch closes it.
    ''' </summary>
    Private URLReq As HttpWebRequest
    Private URLRes As HttpWebResponse
    ''' <summary>
    ''' Byte count returned by the latest Read in DDL; a count of zero ends DDL's download loop.
    ''' </summary>
    Private iBytesRead As Integer

    'Network Settings  
    Dim UseProxy As Boolean
    ''' <summary>
    ''' The proxy fields are filled by LoadSettings from the PROXY section, and DDL reads them only
    ''' when UseProxy is True.
    ''' </summary>
    Dim pAddress As String
    Dim pPort As Integer
    Dim pUserName As String
    Dim pPassword As String
    Dim pDomain As String
    ''' <summary>
    ''' The referer, user agent and keep-alive values are applied by DDL to every request it sends.
    ''' </summary>
    Dim wReferer As String
    Dim wUserAgent As String
    Dim wKeepAlive As Boolean

    'Process Name
    Dim aModuleName As String = Process.GetCurrentProcess.MainModule.ModuleName
    ''' <summary>
    ''' The running executable's file name without its extension.
    ''' </summary>
    Dim aProcName As String = System.IO.Path.GetFileNameWithoutExtension(aModuleName)

    ''' <summary>
    ''' The order matters: the combo list is filled before LoadSettings picks the stored name from
    ''' it, and MaxDate is set before a stored date is assigned to MC.Value. The load is then
    ''' started explicitly once every setting has been read.
    ''' </summary>
    Private Sub GUI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Build tsCB Control
            Load_tsCB()

            'Set MonthCalender Max Date For Today
            MC.MaxDate = Date.Today

            ' MC sits over the tsL4 spacer. Mono lays separators out 6 pixels wide, so the spacer
            ' is widened to MC's width, else MC hides the buttons after it.
            tsL4.Margin = New Padding(0, 0, MC.Width - tsL4.Bounds.Width, 0)
            MC.Left = tsL4.Bounds.Left

            'Call Settings
            LoadSettings()

            ' This call runs after LoadSettings has read every section, including the network
            ' fields DDL needs. It also loads a strip when the stored name and date left tsCB and
            ' MC unchanged, so that neither change event fired.
            MC_ValueChanged(sender, e)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' SaveSettings runs first, while the controls still hold the values it writes. End then stops
    ''' the process at once.
    ''' </summary>
    Private Sub GUI_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            'Call Settings
            SaveSettings()

            'Dispose Form
            Dispose(True)

            'Auto Delete Cache Folder
            Dim iDelCache As Boolean = iSet.getValue("USR", "DelCache", "False")
            ' DelCache holds "True" or "False" in the USR section. When it is True, the whole
            ' ComiX folder goes, with every cached strip in every subfolder.
            If iDelCache = True Then
                ' The shown image is dropped before the folder is deleted. The image was loaded
                ' from bytes in memory, so it holds no cached file open.
                pCS.Image = Nothing
                Directory.Delete(Application.StartupPath & "\ComiX", True)
            End If

            'Close program
            End
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads every setting from settings.ini through iSet and applies it to the form, its controls
    ''' and the network fields, in the order GUI, USR, KEY, NET, PROXY.
    ''' </summary>
    Private Sub LoadSettings()
        ' All sections share one Try. If any stored value cannot be converted to the type it is
        ' assigned to, the Catch skips every assignment after it, so the later fields keep their
        ' initial values.
        Try

            'GUI
            Top = iSet.getValue("GUI", "uiTop", "200")
            Left = iSet.getValue("GUI", "uiLeft", "200")
            Height = iSet.getValue("GUI", "uiHeight", "200")
            Width = iSet.getValue("GUI", "uiWidth", "550")
            ' TopMost and ShowInTaskbar are only read here; SaveSettings never writes them, so
            ' they change only by editing the file.
            Me.TopMost = iSet.getValue("GUI", "uiTopMost", "True")
            Me.ShowInTaskbar = iSet.getValue("GUI", "uiShowInTaskbar", "True")
            ' The status strip's progress bar can be hidden by this setting, but DDL still updates
            ' it.
            Me.SB.Items("tsPB").Visible = iSet.getValue("GUI", "uiShowProgressBar", "True")

            'USR
            tsCB.SelectedItem = iSet.getValue("USR", "ComboBoxValue", "Garfield")
            ' Setting tsCB.SelectedItem above and MC.Value here each raise the matching change
            ' event when the value differs from the current one. Either event can load a strip
            ' while the NET and PROXY sections below are still unread.
            Me.MC.Value = iSet.getValue("USR", "CalendarValue", Date.Today)
            ' Assigning tsInt.Text raises tsInt_TextChanged, which copies the value into
            ' TM.Interval.
            tsInt.Text = iSet.getValue("USR", "Interval", "10000")
            Me.pCS.SizeMode = iSet.getValue("USR", "ImageSizeMode", "3")
            Me.pCS.BorderStyle = iSet.getValue("USR", "ImageBorderStyle", "0")

            'KEY
            mmBack.ShortcutKeys = iSet.getValue("KEY", "Back", Keys.Control Or Keys.Left)
            ' Each stored shortcut replaces the built-in default, which pairs Control with an
            ' arrow key or a letter.
            mmNext.ShortcutKeys = iSet.getValue("KEY", "Next", Keys.Control Or Keys.Right)
            mmToday.ShortcutKeys = iSet.getValue("KEY", "Today", Keys.Control Or Keys.T)
            mmSlideShow.ShortcutKeys = iSet.getValue("KEY", "SlideShow", Keys.Control Or Keys.S)
            mmCopy.ShortcutKeys = iSet.getValue("KEY", "Copy", Keys.Control Or Keys.C)

            'NET
            wReferer = iSet.getValue("NET", "Referer", "http://www.ucomics.com/")
            ' Sent with each request by DDL, along with the referer and keep-alive choice above.
            wUserAgent = iSet.getValue("NET", "UserAgent", "Mozilla/5.0 (Windows; U; Windows NT 5.2; en-US) Gecko/20060111 Firefox/1.5.0.1")
            wKeepAlive = iSet.getValue("NET", "KeepAlive", "False")

            'PROXY Settings
            UseProxy = iSet.getValue("PROXY", "UseProxy", "False")
            ' pPort is an Integer, so the stored Port text must convert to a number. If it does
            ' not, the Catch skips the user name, password and domain lines after it.
            pAddress = iSet.getValue("PROXY", "Address", " ")
            pPort = iSet.getValue("PROXY", "Port", " ")
            pUserName = iSet.getValue("PROXY", "UserName", " ")
            pPassword = iSet.getValue("PROXY", "Password", " ")
            pDomain = iSet.getValue("PROXY", "Domain", " ")

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes back seven values: the window's position and size, the selected strip name, the date
    ''' and the slideshow interval. It also deletes the cache folder when DelCache is True.
    ''' </summary>
    Private Sub SaveSettings()
        Try

            'GUI
            iSet.setValue("GUI", "uiTop", Me.Top)
            ' The position and size are saved as they are at closing. Because GetComics resizes
            ' the form to each strip, the saved size is the size that fitted the last strip shown.
            iSet.setValue("GUI", "uiLeft", Me.Left)
            iSet.setValue("GUI", "uiHeight", Me.Height)
            iSet.setValue("GUI", "uiWidth", Me.Width)

            'USR
            iSet.setValue("USR", "ComboBoxValue", tsCB.SelectedItem)
            ' The date saved here is read back into MC.Value by LoadSettings at the next start, so
            ' the viewer reopens on the same day.
            iSet.setValue("USR", "CalendarValue", MC.Value)
            iSet.setValue("USR", "Interval", tsInt.Text)

            'Auto Delete Cache Folder
            Dim iDelCache As Boolean = iSet.getValue("USR", "DelCache", "False")
            ' This is the same DelCache check that GUI_FormClosed makes after calling
            ' SaveSettings.
            If iDelCache = True Then
                pCS.Image = Nothing
                Directory.Delete(Application.StartupPath & "\ComiX", True)
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fills tsCB with strip names in alphabetical groups, each group led by a header entry showing
    ''' its letter. MC_ValueChanged matches the selected item by its exact text, so a name added
    ''' here needs a Case with the same spelling there. Header entries have no Case, so choosing one
    ''' leaves the picture empty.
    ''' </summary>
    Private Sub Load_tsCB()
        With tsCB.Items
            .Add("»»» # «««")
            .Add("5th Wave")
            .Add("9 to 5")
            .Add("»»» A «««")
            .Add("Adam@Home")
            .Add("Agnes")
            .Add("Alcaraz Lalo")
            .Add("Anderson Nick")
            .Add("Andy Capp")
            .Add("Animal Crackers")
            .Add("Annie")
            .Add("Ask Shagg")
            .Add("Asay Chuck")
            .Add("Auth Tony")
            .Add("»»» B «««")
            .Add("Bad Reporter")
            .Add("Baldo")
            .Add("Ballard Street")
            .Add("BC")
            .Add("Benson Steve")
            .Add("Big Top")
            .Add("Biographic")
            .Add("Bob the Squirrel")
            .Add("Bok Chip")
            .Add("Bo Nanas")
            .Add("Boondocks")
            .Add("Bound and Gagged")
            .Add("Bottom Liners")
            .Add("Brainwaves")
            .Add("Brenda Starr")
            .Add("Brewster Rockit")
            .Add("Broom Hilda")
            .Add("»»» C «««")
            .Add("Carlson Stuart")
            .Add("Catalino Ken")
            .Add("Cathy")
            .Add("Cest La Vie")
            .Add("CEO Dad")
            .Add("City")
            .Add("Clear Blue Water")
            .Add("Cleats")
            .Add("Close to Home")
            .Add("Compu Toon")
            .Add("Conrad Paul")
            .Add("Cornered")
            .Add("»»» D «««")
            .Add("Danziger Jeff")
            .Add("Davies Matt")
            .Add("Deep Cover")
            .Add("Deering John")
            .Add("Dick Tracy")
            .Add("Dinette Set")
            .Add("Dog Eat Doug")
            .Add("Doonesbury")
            .Add("Duplex")
            .Add("»»» E «««")
            .Add("Elderberries")
            .Add("»»» F «««")
            .Add("Faces in the News")
            .Add("Flight Deck")
            .Add("Flo and Friends")
            .Add("Flying McCoys")
            .Add("For Heavens Sake")
            .Add("FoxTrot")
            .Add("For Better or For Worse")
            .Add("Frank and Ernest")
            .Add("Fred Basset")
            .Add("Fusco Brothers")
            .Add("»»» G «««")
            .Add("Garfield")
            .Add("Gasoline Alley")
            .Add("Gil Thorp")
            .Add("Ginger Meggs")
            .Add("Gorrell Bob")
            .Add("»»» H «««")
            .Add("Handelsman Walt")
            .Add("Heart of the City")
            .Add("Heathcliff")
            .Add("Herb and Jamaal")
            .Add("Higgins Jack")
            .Add("Horsey David")
            .Add("Housebroken")
            .Add("Hubert and Abby")
            .Add("»»» I «««")
            .Add("Idiot Box")
            .Add("In the Bleachers")
            .Add("Ink Pen")
            .Add("»»» J «««")
            .Add("Jones Clay")
            .Add("»»» K «««")
            .Add("K Chronicles")
            .Add("Kallaugher Kevin")
            .Add("Kelley Steve")
            .Add("Kudzu")
            .Add("»»» L «««")
            .Add("La Cucaracha")
            .Add("Liberty Meadows")
            .Add("Locher Dick")
            .Add("Loose Parts")
            .Add("Lost Sheep")
            .Add("Lowe Chan")
            .Add("Luckovich Mike")
            .Add("Lucky Cow")
            .Add("»»» M «««")
            .Add("Marlette Doug")
            .Add("McCoy Glenn")
            .Add("Meaning of Lila")
            .Add("Meehan Streak")
            .Add("Momma")
            .Add("Morin Jim")
            .Add("»»» N «««")
            .Add("Natural Selection")
            .Add("Nest Heads")
            .Add("Neurotica")
            .Add("Non Sequitur")
            .Add("»»» O «««")
            .Add("Ohman Jack")
            .Add("Oliphant Pat")
            .Add("One Big Happy")
            .Add("Other Coast")
            .Add("Overboard")
            .Add("»»» P «««")
            .Add("Pett Joel")
            .Add("Pink Panther")
            .Add("Pooch Cafe")
            .Add("Pop Culture")
            .Add("Powell Dwane")
            .Add("Preteena")
            .Add("Prickly City")
            .Add("»»» Q «««")
            .Add("Quigmans")
            .Add("»»» R «««")
            .Add("Rall")
            .Add("Real Life Adventures")
            .Add("Red Meat")
            .Add("Red and Rover")
            .Add("Reynolds Unwrapped")
            .Add("Rubes")
            .Add("»»» S «««")
            .Add("Sargent Ben")
            .Add("Send Help")
            .Add("Sheneman Drew")
            .Add("Shoe")
            .Add("Shoecabbage")
            .Add("Slowpoke")
            .Add("Small World")
            .Add("Speed Bump")
            .Add("State of the Union")
            .Add("Stayskal Wayne")
            .Add("Stone Soup")
            .Add("Strange Brew")
            .Add("Summers Dana")
            .Add("Sutton Impact")
            .Add("Sylvia")
            .Add("Szep Paul")
            .Add("»»» T «««")
            .Add("Tank McNamara")
            .Add("Telnaes Ann")
            .Add("Th Ink")
            .Add("Through Thick and Thin")
            .Add("Tiny Sepuku")
            .Add("Toles Tom")
            .Add("Tom the Dancing Bug")
            .Add("Too Much Coffee Man")
            .Add("Trevor")
            .Add("»»» V «««")
            .Add("Varvel Gary")
            .Add("»»» W «««")
            .Add("Wassermann Dan")
            .Add("Waylay")
            .Add("Wee Pals")
            .Add("Wilkinson Signe")
            .Add("Wizard of Id")
            .Add("Work It Out")
            .Add("Wright Dick")
            .Add("Wright Don")
            .Add("»»» Y «««")
            .Add("Yenny")
            .Add("»»» Z «««")
            .Add("Zack Hill")
            .Add("Ziggy")
        End With
    End Sub

    ''' <summary>
    ''' A new strip name reuses the date handler, so the strip is shown for the date already in MC.
    ''' </summary>
    Private Sub tsCB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsCB.SelectedIndexChanged
        Try

            'Changes the picture based on the combobox item selection
            MC_ValueChanged(sender, e)

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The central loader for strip and date changes. It clears the old image and status text, then
    ''' maps the selected name to GetComics' three arguments. Names with no matching Case, and
    ''' Sunday-only strips on other days, call nothing, so tsFileName stays empty.
    ''' </summary>
    Private Sub MC_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MC.ValueChanged
        Try

            'Clear Picture
            If pCS.Image IsNot Nothing Then pCS.Image.Dispose()
            ' The old image is disposed before it is dropped, which frees its memory at once;
            ' setting Nothing keeps the box from drawing a disposed image.
            pCS.Image = Nothing

            'Clear SB Items Text
            Me.SB.Items("tsFileName").Text = ""
            ' Empty status text is the signal that tsBack_Click and tsNext_Click use to skip a
            ' day, so it must be cleared before any load is tried.
            Me.SB.Items("tsFileSize").Text = ""
            Me.SB.Items("tsFileX").Text = ""

            ' Changes the picture based on the combobox item selection
            Select Case tsCB.SelectedItem

                ' This strip is requested only when MC shows a Sunday. On other days no download
                ' is tried, and Back or Next walk past the day. For example, from a Wednesday Back
                ' tries Tuesday and Monday and stops on Sunday.
                Case "5th Wave" 'sunday only
                    If MC.Value.DayOfWeek = DayOfWeek.Sunday Then
                        GetComics("5th Wave by Rich Tennant", _
                        "fw", _
                        "\5thWave\")
                    End If

                ' Each Case passes three things: the caption text; a short code that serves both
                ' as the folder in the web address and as the file name prefix; and a cache
                ' subfolder name with a backslash on each side, which GetComics inserts between
                ' ComiX and the year folder.
                Case "9 to 5"
                    GetComics("9 to 5 by Harley L. Schwadron", _
                    "tmntf", _
                    "\9to5\")

                Case "Adam@Home"
                    GetComics("Adam@Home by Brian Basset", _
                    "ad", _
                    "\AdamAtHome\")

                Case "Agnes"
                    GetComics("Agnes by Tony Cochran", _
                    "cragn", _
                    "\Agnes\")

                Case "Alcaraz Lalo"
                    GetComics("Alcaraz Lalo by Lalo Alcaraz", _
                    "la", _
                    "\AlcarazLalo\")

                Case "Anderson Nick"
                    GetComics("Anderson Nick by Nick Anderson", _
                    "wpnan", _
                    "\AndersonNick\")

                Case "Andy Capp"
                    GetComics("Andy Capp by Reg Smythe", _
                    "crcap", _
                    "\AndyCapp\")

                Case "Animal Crackers"
                    GetComics("Animal Crackers by Fred Wagner", _
                    "tmani", _
                    "\AnimalCrackers\")

                Case "Annie"
                    GetComics("Annie by Jay Maeder and Ted Slampyak", _
                    "tmann", _
                    "\Annie\")

                Case "Ask Shagg"
                    GetComics("Ask Shagg by Peter Guren", _
                    "crask", _
                    "\AskShagg\")

                Case "Asay Chuck"
                    GetComics("Asay Chuck by Chuck Asay", _
                    "crcas", _
                    "\AsayChuck\")

                Case "Auth Tony"
                    GetComics("Auth Tony by Jules Feiffer", _
                    "ta", _
                    "\AuthTony\")

                Case "Bad Reporter"
                    GetComics("Bad Reporter by Don Asmussen", _
                    "bad", _
                    "\BadReporter\")

                Case "Baldo"
                    GetComics("Baldo by Hector Cantu and Carlos Castellanos", _
                    "ba", _
                    "\Baldo\")

                Case "Ballard Street"
                    GetComics("Ballard Street by Jerry Van Amerongen", _
                    "crbal", _
                    "\BallardStreet\")

                Case "BC"
                    GetComics("BC by Johnny Hart", _
                    "crbc", _
                    "\BC\")

                Case "Benson Steve"
                    GetComics("Benson Steve by Steve Benson", _
                    "crsbe", _
                    "\BensonSteve\")

                Case "Big Top"
                    GetComics("Big Top by Rob Harrell", _
                    "bt", _
                    "\BigTop\")


                ' Sunday-only like 5th Wave above: every other day is left empty and skipped by
                ' Back and Next.
                Case "Biographic" 'sunday only
                    If MC.Value.DayOfWeek = DayOfWeek.Sunday Then
                        GetComics("Biographic by Steve McGarry", _
                        "biov", _
                        "\Biographic\")
                    End If

                Case "Bob the Squirrel"
                    GetComics("Bob the Squirrel by Frank Page", _
                    "bob", _
                    "\BobTheSquirrel\")

                Case "Bok Chip"
                    GetComics("Bok Chip by Chip Bok", _
                    "crcbo", _
                    "\BokChip\")

                Case "Bo Nanas"
                    GetComics("Bo Nanas by John Kovaleski", _
                    "bon", _
                    "\BoNanas\")

                Case "Boondocks"
                    GetComics("Boondocks by Aaron McGruder", _
                    "bo", _
                    "\Boondocks\")

                Case "Bound and Gagged"
                    GetComics("Bound and Gagged by ", _
                    "tmbou", _
                    "\BoundAndGagged\")

                Case "Bottom Liners"
                    GetComics("Bottom Liners by Eric and Bill Teitelbaum", _
                    "tmbot", _
                    "\BottomLiners\")

                Case "Brainwaves"
                    GetComics("Brainwaves by Betsy Streeter", _
                    "bwv", _
                    "\Brainwaves\")

                Case "Brenda Starr"
                    GetComics("Brenda Starr by June Brigman and Mary Schmich", _
                    "tmbre", _
                    "\BrendaStarr\")

                Case "Brewster Rockit"
                    GetComics("Brewster Rockit by Tim Rickard", _
                    "tmrkt", _
                    "\BrewsterRockit\")

                Case "Broom Hilda"
                    GetComics("Broom Hilda by Russell Myers", _
                    "tmbro", _
                    "\BroomHilda\")

                Case "Carlson Stuart"
                    GetComics("Carlson Stuart by Stuart Carlson", _
                    "sc", _
                    "\CarlsonStuart\")

                Case "Catalino Ken"
                    GetComics("Catalino Ken by Ken Catalino", _
                    "crkca", _
                    "\CatalinoKen\")

                Case "Cathy"
                    GetComics("Cathy by Cathy Guisewite", _
                    "ca", _
                    "\Cathy\")

                Case "Cest La Vie"
                    GetComics("Cest La Vie by Jennifer M. Babcock", _
                    "clv", _
                    "\CestLaVie\")

                Case "CEO Dad"
                    GetComics("CEO Dad by Tom Stern and Jorge Pacheco", _
                    "crceo", _
                    "\CEODad\")

                Case "City"
                    GetComics("City by Derf", _
                    "derf", _
                    "\City\")

                Case "Clear Blue Water"
                    GetComics("Clear Blue Water by Karen Montague-Reyes", _
                    "cbw", _
                    "\ClearBlueWater\")

                Case "Cleats"
                    GetComics("Cleats by Bill Hinds", _
                    "cle", _
                    "\Cleats\")

                Case "Close to Home"
                    GetComics("Close to Home by John McPherson", _
                    "cl", _
                    "\CloseToHome\")

                Case "Compu Toon"
                    GetComics("Compu Toon by Charles Boyce", _
                    "tmcom", _
                    "\CompuToon\")

                Case "Conrad Paul"
                    GetComics("Conrad Paul by Paul Conrad", _
                    "tmpco", _
                    "\ConradPaul\")

                Case "Cornered"
                    GetComics("Cornered by Mike Baldwin", _
                    "co", _
                    "\Cornered\")

                Case "Danziger Jeff"
                    GetComics("Danziger Jeff by Jeff Danziger", _
                    "jd", _
                    "\DanzigerJeff\")

                Case "Davies Matt"
                    GetComics("Davies Matt by Matt Davies", _
                    "tmmda", _
                    "\DaviesMatt\")

                Case "Deep Cover"
                    GetComics("Deep Cover by Tim Eagan", _
                    "deep", _
                    "\DeepCover\")

                Case "Deering John"
                    GetComics("Deering John by John Deering", _
                    "crjde", _
                    "\DeeringJohn\")

                Case "Dick Tracy"
                    GetComics("Dick Tracy by Dick Tracy", _
                    "tmdic", _
                    "\DickTracy\")

                Case "Dinette Set"
                    GetComics("Dinette Set by Julie Larson", _
                    "crdin", _
                    "\DinetteSet\")

                Case "Dog Eat Doug"
                    GetComics("Dog Eat Doug by Brian Anderson", _
                    "crdog", _
                    "\DogEatDoug\")

                Case "Doonesbury"
                    GetComics("Doonesbury by Garry Trudeau", _
                    "db", _
                    "\Doonesbury\")

                Case "Duplex"
                    GetComics("Duplex by Glenn McCoy", _
                    "dp", _
                    "\Duplex\")

                Case "Elderberries"
                    GetComics("Elderberries by Phil Frank & Joe Troise", _
                    "eld", _
                    "\Elderberries\")

                Case "Faces in the News"
                    GetComics("Faces in the News by Kerry Waghorn", _
                    "kw", _
                    "\FacesInTheNews\")

                Case "Flight Deck"
                    GetComics("Flight Deck by Peter Waldner", _
                    "crfd", _
                    "\FlightDeck\")

                Case "Flo and Friends"
                    GetComics("Flo and Friends", _
                    "crflo", _
                    "\FloAndFriends\")

                Case "Flying McCoys"
                    GetComics("Flying McCoys by Glenn and Gary McCoy", _
                    "fmc", _
                    "\FlyingMcCoys\")

                Case "For Heavens Sake"
                    GetComics("For Heavens Sake by Mike Morgan", _
                    "crfhs", _
                    "\ForHeavensSake\")

                Case "FoxTrot"
                    GetComics("FoxTrot by Bill Amend", _
                    "ft", _
                    "\FoxTrot\")

                Case "For Better or For Worse"
                    GetComics("For Better or For Worse by Lynn Johnston", _
                    "fb", _
                    "\ForBetterOrForWorse\")

                Case "Frank and Ernest"
                    GetComics("Frank and Ernest by Bob Thaves", _
                    "fa", _
                    "\FrankAndErnest\")

                Case "Fred Basset"
                    GetComics("Fred Basset by Alex Graham", _
                    "tmfba", _
                    "\FredBasset\")

                Case "Fusco Brothers"
                    GetComics("Fusco Brothers by J.C. Duffy", _
                    "fu", _
                    "\FuscoBrothers\")

                Case "Garfield"
                    GetComics("Garfield by Jim Davis", _
                    "ga", _
                    "\Garfield\")

                Case "Gasoline Alley"
                    GetComics("Gasoline Alley by Frank King", _
                    "tmgas", _
                    "\GasolineAlley\")

                Case "Gil Thorp"
                    GetComics("Gil Thorp by Neal Rubin and Frank McLaughlin", _
                    "tmgil", _
                    "\GilThorp\")

                Case "Ginger Meggs"
                    GetComics("Ginger Meggs by James Kemsley", _
                    "gin", _
                    "\GingerMeggs\")

                Case "Gorrell Bob"
                    GetComics("Gorrell Bob by bob Gorrell", _
                    "crbgo", _
                    "\GorrelBob\")

                Case "Handelsman Walt"
                    GetComics("Handelsman Walt by Walt Handelsman", _
                    "tmwha", _
                    "\HandelsmanWalt\")

                Case "Heart of the City"
                    GetComics("Heart of the City by Mark Tatulli", _
                    "hc", _
                    "\HeartOfTheCity\")

                Case "Heathcliff"
                    GetComics("Heathcliff by George Gately", _
                    "crhea", _
                    "\Heathcliff\")

                Case "Herb and Jamaal"
                    GetComics("Herb and Jamaal by Stephen Bentley", _
                    "crher", _
                    "\HerbAndJamaal\")

                Case "Higgins Jack"
                    GetComics("Higgins Jack by Jack Higgins", _
                    "jh", _
                    "\HigginsJack\")

                Case "Horsey David"
                    GetComics("Horsey David by David Horsey", _
                    "tmdho", _
                    "\HorseyDavid\")

                Case "Housebroken"
                    GetComics("Housebroken by Steve Watkins", _
                    "tmhou", _
                    "\Housebroken\")

                Case "Hubert and Abby"
                    GetComics("Hubert and Abby by Mel Henze", _
                    "haa", _
                    "\HubertAndAbby\")

                Case "Idiot Box"
                    GetComics("Idiot Box by Matt Bors", _
                    "ibox", _
                    "\IdiotBox\")

                Case "In the Bleachers"
                    GetComics("In the Bleachers by ???", _
                    "bl", _
                    "\InTheBleachers\")

                Case "Ink Pen"
                    GetComics("Ink Pen by Phil Dunlap", _
                    "ink", _
                    "\InkPen\")

                Case "Jones Clay"
                    GetComics("Jones Clay by Clay Jones", _
                    "crcjo", _
                    "\JonesClay\")

                Case "K Chronicles"
                    GetComics("K Chronicles by Keith Knight", _
                    "kk", _
                    "\KChronicles\")

                Case "Kallaugher Kevin"
                    GetComics("Kallaugher Kevin by Kevin Kallaugher", _
                    "cwkal", _
                    "\KallaugherKevin\")

                Case "Kelley Steve"
                    GetComics("Kelley Steve by Steve Kelley", _
                    "crske", _
                    "\KelleySteve\")

                Case "Kudzu"
                    GetComics("Kudzu by Doug Marlette", _
                    "tmkud", _
                    "\Kudzu\")

                Case "La Cucaracha"
                    GetComics("La Cucaracha by Lalo Alcaraz", _
                    "lc", _
                    "\LaCucaracha\")

                Case "Liberty Meadows"
                    GetComics("Liberty Meadows by Frank Cho", _
                    "crlib", _
                    "\LibertyMeadows\")

                Case "Locher Dick"
                    GetComics("Locher Dick by Dick Locher", _
                    "tmdlo", _
                    "\LocherDick\")

                Case "Loose Parts"
                    GetComics("Loose Parts by Dave Blazek", _
                    "tmloo", _
                    "\LooseParts\")

                Case "Lost Sheep"
                    GetComics("Lost Sheep by Dan Thompson", _
                    "lost", _
                    "\LostSheep\")

                Case "Lowe Chan"
                    GetComics("Lowe Chan by Chan Lowe", _
                    "tmclo", _
                    "\LoweChan\")

                Case "Luckovich Mike"
                    GetComics("Luckovich Mike by Mike Luckovich", _
                    "crmlu", _
                    "\LuckovichMike\")

                Case "Lucky Cow"
                    GetComics("Lucky Cow by Mark Pett", _
                    "luc", _
                    "\LuckyCow\")

                Case "Marlette Doug"
                    GetComics("Marlette Doug by Doug Marlette", _
                    "tmdma", _
                    "\MarletteDoug\")

                Case "McCoy Glenn"
                    GetComics("McCoy Glenn by Glenn McCoy", _
                    "gm", _
                    "\McCoyGlenn\")

                Case "Meaning of Lila"
                    GetComics("Meaning of Lila by John Forgetta and L.A. Rose", _
                    "crlil", _
                    "\MeaningOfLila\")

                Case "Meehan Streak"
                    GetComics("Meehan Streak by Kieran Meehan", _
                    "tmmee", _
                    "\MeehanStreak\")

                Case "Momma"
                    GetComics("Momma by Mell Lazarus", _
                    "crmom", _
                    "\Momma\")

                Case "Morin Jim"
                    GetComics("Morin Jim by Jim Morin", _
                    "cwjmo", _
                    "\MorinJim\")

                Case "Natural Selection"
                    GetComics("Natural Selection by Russ Wallace", _
                    "crns", _
                    "\NaturalSelection\")

                Case "Nest Heads"
                    GetComics("Nest Heads by John Allen", _
                    "cpnst", _
                    "\NestHeads\")

                Case "Neurotica"
                    GetComics("Neurotica by Big Al the Gal", _
                    "neu", _
                    "\Neurotica\")

                Case "Non Sequitur"
                    GetComics("Non Sequitur by Wiley", _
                    "nq", _
                    "\NonSequitur\")

                Case "Ohman Jack"
                    GetComics("Ohman Jack by Jack Ohman", _
                    "tmjoh", _
                    "\OhmanJack\")

                Case "Oliphant Pat"
                    GetComics("Oliphant Pat by Pat Oliphant", _
                    "po", _
                    "\OliphantPat\")

                Case "One Big Happy"
                    GetComics("One Big Happy by Rick Detorie", _
                    "crobh", _
                    "\OneBigHappy\")

                Case "Other Coast"
                    GetComics("Other Coast by Adrian Raeside", _
                    "crtoc", _
                    "\OtherCoast\")

                Case "Overboard"
                    GetComics("Overboard by Chip Dunham", _
                    "ob", _
                    "\Overboard\")

                Case "Pett Joel"
                    GetComics("Pett Joel by Joel Pett", _
                    "jp", _
                    "\PettJoel\")

                Case "Pink Panther"
                    GetComics("Pink Panther by Eric and Bill Teitelbaum", _
                    "tmpnk", _
                    "\PinkPanther\")

                Case "Pooch Cafe"
                    GetComics("Pooch Cafe by Paul Gilligan", _
                    "poc", _
                    "\PoochCafe\")

                Case "Pop Culture"
                    GetComics("Pop Culture by Steve McGarry", _
                    "pop", _
                    "\PopCulture\")

                Case "Powell Dwane"
                    GetComics("Powell Dwane by Dwane Powell", _
                    "crdpo", _
                    "\PowellDwane\")

                Case "Preteena"
                    GetComics("Preteena by Allison Barrows", _
                    "pr", _
                    "\Preteena\")

                Case "Prickly City"
                    GetComics("Prickly City by Scott Stantis", _
                    "prc", _
                    "\PricklyCity\")

                Case "Quigmans"
                    GetComics("Quigmans by Buddy Hickerson", _
                    "tmqui", _
                    "\Quigmans\")

                Case "Rall"
                    GetComics("Rall by Ted Rall", _
                    "tr", _
                    "\Rall\")

                Case "Real Life Adventures"
                    GetComics("Real Life Adventures by Gary Wise and Lance Aldrich", _
                    "rl", _
                    "\RealLifeAdventures\")

                Case "Red Meat"
                    GetComics("Red Meat by Max Cannon", _
                    "red", _
                    "\RedMeat\")

                Case "Red and Rover"
                    GetComics("Red and Rover by Brian Basset", _
                    "wpred", _
                    "\RedAndRover\")

                Case "Reynolds Unwrapped"
                    GetComics("Reynolds Unwrapped by Dan Reynolds", _
                    "rw", _
                    "\ReynoldsUnwrapped\")

                Case "Rubes"
                    GetComics("Rubes by Leigh Rubin", _
                    "crrub", _
                    "\Rubes\")

                Case "Sargent Ben"
                    GetComics("Sargent Ben by Ben Sargent", _
                    "bs", _
                    "\SargentBen\")

                Case "Send Help"
                    GetComics("Send Help by Josh Cotter", _
                    "send", _
                    "\SendHelp\")

                Case "Sheneman Drew"
                    GetComics("Sheneman Drew by Drew Sheneman", _
                    "tmdsh", _
                    "\ShenemanDrew\")

                Case "Shoe"
                    GetComics("Shoe by Chris Cassatt and Gary Brookins", _
                    "tmsho", _
                    "\Shoe\")

                Case "Shoecabbage"
                    GetComics("Shoecabbage by Teresa Dowlatshahi & David Stanford", _
                    "shcab", _
                    "\Shoecabbage\")

                Case "Slowpoke"
                    GetComics("Slowpoke by Jen Sorensen", _
                    "slow", _
                    "\Slowpoke\")

                Case "Small World"
                    GetComics("Small World by Tom Briscoe", _
                    "small", _
                    "\SmallWorld\")

                Case "Speed Bump"
                    GetComics("Speed Bump by Dave Coverly", _
                    "crspe", _
                    "\SpeedBump\")

                Case "State of the Union"
                    GetComics("State of the Union by Carl Moore", _
                    "crsou", _
                    "\StateOfTheUnion\")

                Case "Stayskal Wayne"
                    GetComics("Stayskal Wayne by Wayne Stayskal", _
                    "tmwst", _
                    "\StayskalWayne\")

                Case "Stone Soup"
                    GetComics("Stone Soup by Jan Eliot", _
                    "ss", _
                    "\StoneSoup\")

                Case "Strange Brew"
                    GetComics("Strange Brew by John Deering", _
                    "crstr", _
                    "\StrangeBrew\")

                Case "Summers Dana"
                    GetComics("Summers Dana by Dana Summers", _
                    "tmdsu", _
                    "\SummersDana\")

                Case "Sutton Impact"
                    GetComics("Sutton Impact by Ward Sutton", _
                    "stn", _
                    "\SuttonImpact\")

                Case "Sylvia"
                    GetComics("Sylvia by Nicole Hollander", _
                    "tmsyl", _
                    "\Sylvia\")

                Case "Szep Paul"
                    GetComics("Szep Paul by Paul Szep", _
                    "crpsz", _
                    "\SzepPaul\")

                Case "Tank McNamara"
                    GetComics("Tank McNamara by Jeff Millar and Bill Hinds", _
                    "tm", _
                    "\TankMcNamara\")

                Case "Telnaes Ann"
                    GetComics("Telnaes Ann by Ann Telnaes", _
                    "tmate", _
                    "\TelnaesAnn\")

                Case "Th Ink"
                    GetComics("Th Ink by Keith Knight", _
                    "think", _
                    "\ThInk\")

                Case "Through Thick and Thin"
                    GetComics("Through Thick and Thin by Ralph Smith", _
                    "cpthk", _
                    "\ThroughThickAndThin\")

                Case "Tiny Sepuku"
                    GetComics("Tiny Sepuku by Ken Cursoe", _
                    "tiny", _
                    "\TinySepuku\")

                Case "Toles Tom"
                    GetComics("Toles Tom by Tom Toles", _
                    "tt", _
                    "\TolesTom\")

                Case "Tom the Dancing Bug"
                    GetComics("Tom the Dancing Bug by Ruben Bolling", _
                    "td", _
                    "\TomTheDancingBug\")

                Case "Too Much Coffee Man"
                    GetComics("Too Much Coffee Man by Shannon Wheeler", _
                    "tmcm", _
                    "\TooMuchCoffeeMan\")

                Case "Trevor"
                    GetComics("Trevor by Piper and Lee", _
                    "trev", _
                    "\Trevor\")

                Case "Varvel Gary"
                    GetComics("Varvel Gary by Gary Varvel", _
                    "crgva", _
                    "\VarvelGary\")

                Case "Wassermann Dan"
                    GetComics("Wassermann Dan by Dan Wassermann", _
                    "tmdwa", _
                    "\WassermannDan\")

                Case "Waylay"
                    GetComics("Waylay by Carol Lay", _
                    "min", _
                    "\Waylay\")

                Case "Wee Pals"
                    GetComics("Wee Pals by Morrie Turner", _
                    "crwee", _
                    "\WeePals\")

                Case "Wilkinson Signe"
                    GetComics("Wilkinson Signe by Signe Wilkinson", _
                    "wpswi", _
                    "\WilkinsonSigne\")

                Case "Wizard of Id"
                    GetComics("Wizard of Id by Brant Parker and Johnny Hart", _
                    "crwiz", _
                    "\WizardOfId\")

                Case "Work It Out"
                    GetComics("Work It Out by Charlos Gary", _
                    "crwio", _
                    "\WorkItOut\")

                Case "Wright Dick"
                    GetComics("Wright Dick by Dick Wright", _
                    "tmdiw", _
                    "\WrightDick\")

                Case "Wright Don"
                    GetComics("Wright Don by Don Wright", _
                    "tmdow", _
                    "\WrightDon\")

                Case "Yenny"
                    GetComics("Yenny by David Alvarez", _
                    "yen", _
                    "\Yenny\")

                Case "Zack Hill"
                    GetComics("Zack Hill by John Deering and J. Newcombe", _
                    "crzhi", _
                    "\ZackHill\")

                Case "Ziggy"
                    GetComics("Ziggy by Tom Wilson and Tom II", _
                    "zi", _
                    "\Ziggy\")

            End Select

        Catch ex As Exception
            ' Writing the message in tsFileName also makes tsBack and tsNext treat this day as shown
            ' and stop on it.
            SB.Items("tsFileName").Text = ex.Message
            If SB.Items("tsFileName").Text = "Object reference not set to an instance of an object." Then
                SB.Items("tsFileName").Text = "There is no comic strip today!"
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Downloads sURL into FileName in blocks of up to 1000 bytes and moves pProgress as bytes
    ''' arrive. It returns True once the response stream ends. On any error it closes the response,
    ''' removes the file and returns False. GetComics ignores the result and checks the file on disk
    ''' instead.
    ''' </summary>
    Function DDL(ByVal sURL As String, ByVal pProgress As System.Windows.Forms.ProgressBar, ByVal FileName As String) As Boolean
        Dim fStream As FileStream = Nothing
        Try

            Dim IStream As Stream
            ' FileMode.Create makes or truncates the file before any request goes out, so a failed
            ' download removes it again in the Catch. The folder must already exist, because
            ' FileMode.Create does not create folders.
            fStream = New FileStream(FileName, FileMode.Create)
            ' Indices 0 to 999 give a 1000-byte buffer, which matches the count passed to Read.
            Dim InOutBuffer(999) As Byte

            ' For an http address WebRequest.Create returns an HttpWebRequest, which the
            ' assignment stores in URLReq so that the Referer, UserAgent and KeepAlive properties
            ' can be set.
            URLReq = WebRequest.Create(sURL)
            URLReq.Referer = wReferer
            URLReq.UserAgent = wUserAgent
            URLReq.KeepAlive = wKeepAlive

            ' The proxy is built from the stored host and port. Credentials include the domain
            ' only when one is stored.
            If UseProxy Then
                URLReq.Proxy = New WebProxy(pAddress, pPort)
                If Not pDomain = "" Then
                    URLReq.Proxy.Credentials = New Net.NetworkCredential(pUserName, pPassword, pDomain)
                Else
                    URLReq.Proxy.Credentials = New Net.NetworkCredential(pUserName, pPassword)
                End If
            End If

            ' For an error status such as a missing strip, GetResponse raises, so control goes
            ' straight to the Catch, which deletes the file that was just created.
            URLRes = URLReq.GetResponse()

            IStream = URLReq.GetResponse.GetResponseStream

            pProgress.Value = 0
            ' ContentLength is the size the server declares, in bytes, so the bar is full when
            ' that many bytes have been read.
            pProgress.Maximum = URLRes.ContentLength

            Do
                ' Read can return fewer bytes than asked for, so only iBytesRead bytes are written
                ' each time. At the end of the stream Read returns 0; that last pass writes
                ' nothing and ends the loop.
                iBytesRead = IStream.Read(InOutBuffer, 0, 1000)
                ' The bytes read are added only while the total stays within Maximum.
                If pProgress.Value + iBytesRead <= pProgress.Maximum Then
                    pProgress.Value += iBytesRead
                Else
                    pProgress.Value += pProgress.Maximum
                End If
                fStream.Write(InOutBuffer, 0, iBytesRead)
            Loop Until iBytesRead = 0
            pProgress.Value = pProgress.Maximum

            IStream.Close()
            fStream.Close()
            ' Lowering Maximum to 0 also brings Value down to 0, so the bar is empty again until
            ' the next download.
            pProgress.Maximum = 0

            Return True
        Catch ex As Exception
            ' The response and the file are closed, and the empty or partial file is removed so a
            ' later visit downloads it again.
            If URLRes IsNot Nothing Then URLRes.Close()
            If fStream IsNot Nothing Then
                fStream.Close()
                File.Delete(FileName)
            End If
            ' The caller still reads the file after a False result. With the file removed, that
            ' read raises in GetComics, which shows nothing.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Shows the strip for MC's date from the local cache, downloading it first when it is missing.
    ''' Then it fills the status bar and fits the form to the image. Title is used only for the
    ''' caption; URL is the short strip code and Dir is the cache subfolder. The file name is URL
    ''' plus six digits (two each for year, month and day) plus .gif, so the code "ga" gives "ga"
    ''' followed by those digits and ".gif".
    ''' </summary>
    Private Sub GetComics(ByVal Title As String, ByVal URL As String, ByVal Dir As String)
        Try

            ' Build the comic strip file name 
            Dim go_fName = URL & Format(MC.Value.Date, "yyMMdd") & ".gif"

            ' Changes the form caption to the selected comic strip name
            Me.Text = " ComiX .:: " & Title & " ::. "

            ' Build complete YEAR URL And FOLDER
            Dim go_URL = "http://images.ucomics.com/comics/"
            ' go_YearURL ends in a forward slash for the web address, and go_FOL ends in a backslash
            ' for go_File. The checks below join go_YearURL with a backslash. Windows path handling
            ' reads the forward slash as a separator and collapses the doubled one, so those paths
            ' name the same file as go_File.
            Dim go_YearURL = MC.Value.Date.Year & "/"
            ' The year folder uses the full four-digit year, while the file name carries only its
            ' last two digits.
            Dim go_FOL = MC.Value.Date.Year & "\"

            ' Local GIF file
            Dim go_File As New FileInfo(Application.StartupPath & "\ComiX" & Dir & go_FOL & go_fName)

            'Clear SB Items Text
            Me.SB.Items("tsFileName").Text = ""
            ' These lines repeat the clearing in MC_ValueChanged, so the status bar is also empty
            ' when GetComics returns early through its Catch.
            Me.SB.Items("tsFileSize").Text = ""
            Me.SB.Items("tsFileX").Text = ""

            ' A cached file of 0 or 1 bytes is deleted. The ReadAllBytes below then raises, the
            ' Catch ends the method with the status bar empty, and the next visit downloads the
            ' strip again. The image is built from bytes in memory, so the file is not held open
            ' and the cache can be deleted while the image is shown.
            If System.IO.File.Exists(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName) Then
                'Check 0 bytes
                If go_File.Length = 0 Then
                    System.IO.File.Delete(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                ElseIf go_File.Length = 1 Then
                    System.IO.File.Delete(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                End If

                'File exists. Load image
                pCS.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)))
            Else
                ' go_File has not read its length yet, so the checks after the download see the
                ' new file's size. If the download failed, DDL has removed the file, so reading
                ' Length raises and the Catch ends the method.
                If Not System.IO.File.Exists(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName) Then
                    ' Both branches call DDL with the same arguments. The web address is the base,
                    ' the code, a slash, the year, a slash and the file name. The ElseIf first
                    ' creates the year folder under the strip's cache folder.
                    If System.IO.Directory.Exists(Application.StartupPath & "\ComiX" & Dir & go_YearURL) Then
                        'Directory exists. Download file
                        DDL(go_URL & URL & "/" & go_YearURL & go_fName, tsPB.Control, Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                    ElseIf Not System.IO.Directory.Exists(Application.StartupPath & "\ComiX" & Dir & go_YearURL) Then
                        'Create directory
                        Directory.CreateDirectory(Application.StartupPath & "\ComiX" & Dir & go_YearURL)

                        'Directory created. Download file
                        DDL(go_URL & URL & "/" & go_YearURL & go_fName, tsPB.Control, Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                    End If

                    'Check 0 bytes
                    If go_File.Length = 0 Then
                        ' An empty answer leaves an empty file; removing it lets a later visit
                        ' try again.
                        System.IO.File.Delete(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                    ElseIf go_File.Length = 1 Then
                        ' A 1-byte file is treated like an empty one and removed, so the load
                        ' below fails and a later visit tries the download again.
                        System.IO.File.Delete(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)
                    End If

                    'Load Image
                    pCS.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(Application.StartupPath & "\ComiX" & Dir & go_YearURL & "\" & go_fName)))
                End If
            End If

            'File Size
            Dim FilesSize As String
            ' 1048576 is 1024 times 1024. For example, 2048 bytes passes only the second test and
            ' shows as 2.00 kb, while 500 bytes shows as 500.00 b. FormatNumber also adds the
            ' culture's digit grouping.
            If go_File.Length > 1048576 Then
                ' Dividing twice by 1024 gives megabytes, rounded to two decimals by FormatNumber.
                FilesSize = FormatNumber((go_File.Length / 1024 / 1024), 2).Trim & " mb"
            ElseIf go_File.Length > 1024 Then
                FilesSize = FormatNumber((go_File.Length / 1024), 2).Trim & " kb"
            Else
                FilesSize = FormatNumber(go_File.Length, 2).Trim & " b"
            End If

            'Set Status Bar Image Info
            SB.Items("tsFileName").Text = go_fName
            ' The tooltip holds the folder of the cached file, which tsFileName_Click opens when
            ' the file name is clicked.
            SB.Items("tsFileName").ToolTipText = go_File.DirectoryName
            SB.Items("tsFileSize").Text = FilesSize
            ' Next the form is set to the image size plus 8 pixels in width and 74 in height, so a
            ' 600 by 200 image gives a 608 by 274 form. MinimumSize is set first, so a
            ' 300-pixel-wide image still leaves the form 560 wide.
            SB.Items("tsFileX").Text = pCS.Image.Width & "x" & pCS.Image.Height

            'Set Min Form Size
            MinimumSize = New Size(560, 200)

            'Set Form Width
            Me.Width = pCS.Image.PhysicalDimension.Width + 8

            'Set Form Height
            Me.Height = pCS.Image.PhysicalDimension.Height + 74

        Catch ex As Exception
        End Try
    End Sub

#Region "Toolstrip Back, Next And Today Click Event"

    'Previous Comic Strip Function
    Private Sub tsBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsBack.Click
        ' Setting MC.Value raises ValueChanged at once, so by the next line MC_ValueChanged has
        ' already loaded the strip for the new day, or failed to. An empty tsFileName means
        ' nothing was shown, and the loop tries the day before. The walk stops at the first day
        ' with a strip, or when MC.Value rejects the date, which the Catch absorbs.
        Try

            ' Subtracting 1 from the OLE date value moves back exactly one day and keeps the time
            ' of day.
            Do
                ' Go to the previous date
                MC.Value = Date.FromOADate(MC.Value.ToOADate - 1)

                ' Nothing compares equal to an empty string in Visual Basic, so the text cleared by
                ' MC_ValueChanged counts as no file here.
                'If file doesnt exist, then go back another day
            Loop While SB.Items("tsFileName").Text = Nothing

        Catch ex As Exception
        End Try
    End Sub

    'Next Comic Strip Function
    Private Sub tsNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsNext.Click
        ' Works like tsBack_Click, one day forward at a time. MaxDate is today, so the forward
        ' walk cannot pass today: a step beyond it is rejected and the Catch ends the loop.
        Try

            ' Adding 1 to the OLE date value moves forward exactly one day.
            Do
                ' Go to the next date
                MC.Value = Date.FromOADate(MC.Value.ToOADate + 1)

                'If file doesnt exist, then go next another day
            Loop While SB.Items("tsFileName").Text = Nothing

        Catch ex As Exception
        End Try
    End Sub

    'Today Comic Strip Function
    Private Sub tsToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsToday.Click
        ' Changing MC.Value triggers the normal reload through MC_ValueChanged; if that day has no
        ' strip, the status bar simply stays empty, because no walk is made here.
        Try

            ' Go to today's date
            MC.Value = Date.Today

        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "ToolStrip Button Click Event"

    ''' <summary>
    ''' Each tick steps one strip in the chosen direction, which can cover several days when days
    ''' are empty. When neither direction is checked, the tick does nothing.
    ''' </summary>
    Private Sub TM_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TM.Tick
        If tsSSback.Checked Then
            tsBack_Click(sender, e)
        ElseIf tsSSnext.Checked Then
            tsNext_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The tsSSBon icon is visible only while the show is off, so the menu item starts the show in
    ''' that state and stops it otherwise.
    ''' </summary>
    Private Sub mmSlideShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmSlideShow.Click
        If SB.Items("tsSSBon").Visible = True Then
            tsSSon_Click(sender, e)
        ElseIf SB.Items("tsSSBon").Visible = False Then
            tsSSoff_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Clicking the off-state icon turns the show on. tsSSon_Click then sets these two icons again.
    ''' </summary>
    Private Sub tsSSBon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSBon.Click
        SB.Items("tsSSBon").Visible = False
        SB.Items("tsSSBoff").Visible = True

        tsSSon_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Clicking the on-state icon stops the show; tsSSoff_Click then sets these two icons again.
    ''' </summary>
    Private Sub tsSSBoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSBoff.Click
        SB.Items("tsSSBon").Visible = True
        SB.Items("tsSSBoff").Visible = False

        tsSSoff_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Stores the direction in the check marks that TM_Tick reads. While the show runs, the Back
    ''' and Next buttons are also checked to show the running direction; while it is stopped,
    ''' tsSSon_Click sets them when the show starts.
    ''' </summary>
    Private Sub tsSSback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSback.Click
        tsSSback.Checked = True
        tsSSnext.Checked = False

        If TM.Enabled Then
            tsBack.Checked = True
            tsNext.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The Next counterpart of tsSSback_Click, with the two check marks swapped.
    ''' </summary>
    Private Sub tsSSnext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSnext.Click
        tsSSback.Checked = False
        tsSSnext.Checked = True

        If TM.Enabled Then
            tsBack.Checked = False
            tsNext.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Swaps the start and stop buttons and the status icons, marks the running direction on the
    ''' Back or Next button, then enables TM. When neither direction is checked, no mark is set and
    ''' the ticks do nothing.
    ''' </summary>
    Private Sub tsSSon_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSon.Click
        Try

            tsSSon.Visible = False
            tsSSoff.Visible = True

            SB.Items("tsSSBon").Visible = False
            SB.Items("tsSSBoff").Visible = True

            If tsSSback.Checked Then
                tsBack.Checked = True
                tsNext.Checked = False
            ElseIf tsSSnext.Checked Then
                tsBack.Checked = False
                tsNext.Checked = True
            End If

            ' The timer starts last, so its first tick comes one full interval after the buttons
            ' and icons are updated.
            TM.Enabled = True

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Undoes tsSSon_Click: it restores the buttons and icons, clears both direction marks on Back
    ''' and Next, and stops TM. The chosen direction in tsSSback and tsSSnext is kept for the next
    ''' start.
    ''' </summary>
    Private Sub tsSSoff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsSSoff.Click
        Try

            tsSSon.Visible = True
            tsSSoff.Visible = False

            SB.Items("tsSSBon").Visible = True
            SB.Items("tsSSBoff").Visible = False

            tsBack.Checked = False
            tsNext.Checked = False

            TM.Enabled = False

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Copies the text box value into the slideshow timer interval in milliseconds, so the default
    ''' of 10000 means one strip every ten seconds.
    ''' </summary>
    Private Sub tsInt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsInt.TextChanged
        Try

            ' Writing "10000" back into the box raises this handler again, which sets the interval
            ' before the outer call continues.
            If tsInt.Text = "" Then tsInt.Text = "10000"
            ' Text that does not convert, or a value the timer rejects such as 0, raises here. The
            ' Catch then keeps the previous interval.
            TM.Interval = CInt(tsInt.Text)

        Catch ex As Exception
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The menu items call the toolbar handlers, so the shortcut keys loaded in LoadSettings run
    ''' the same code as the buttons.
    ''' </summary>
    Private Sub mmBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmBack.Click
        tsBack_Click(sender, e)
    End Sub

    Private Sub mmNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmNext.Click
        tsNext_Click(sender, e)
    End Sub

    Private Sub mmToday_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmToday.Click
        tsToday_Click(sender, e)
    End Sub

    Private Sub mmCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mmCopy.Click
        ' Copies only when a strip is shown; after a failed load the box is empty and nothing is
        ' copied.
        If pCS.Image IsNot Nothing Then Clipboard.SetImage(pCS.Image)
    End Sub

    Private Sub tsDonate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsDonate.Click
        Try
            ' Start is Process.Start, reachable without qualification through the Imports of
            ' System.Diagnostics.Process; it opens the address with the system's default handler,
            ' and a failure to launch is absorbed.
            Start("https://www.paypal.com/cgi-bin/webscr?cmd=_xclick&business=donate%40software-site%2eexample&item_name=Open%20Souce%20Software&item_number=Software&no_shipping=0&no_note=1&tax=0&currency_code=USD&bn=PP%2dDonationsBF&charset=UTF%2d8")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsAbout.Click
        ' Show opens About without blocking, so the viewer stays usable while it is open.
        About.Show()
    End Sub

    Private Sub pCS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles pCS.Click
        pCS.Focus()
    End Sub

    ''' <summary>
    ''' Opens a fixed web page through the default handler, like the other link buttons below.
    ''' </summary>
    Private Sub tsProxy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsProxy.Click
        Try
            Start("http://nntime.com/realtime/")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsForum_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsForum.Click
        Try
            Start("http://www.software-site.example/forum/")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsWebSite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsWebSite.Click
        Try
            Start("http://software-site.example/")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub tsFileName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsFileName.Click
        Try
            ' The tooltip set by GetComics names the cached strip's folder, so Start opens that
            ' folder in the shell. A tooltip that names no path makes Start raise, and the Catch
            ' absorbs it.
            Start(SB.Items("tsFileName").ToolTipText)
        Catch ex As Exception
        End Try
    End Sub

End Class
