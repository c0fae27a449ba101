Option Explicit On
Option Strict On

''' <summary>
''' Builds the Pattern Editor guide as HTML by appending to the caller's string. Each public Sub
''' writes one chapter, and the caller's order of calls sets the order of chapters in the finished
''' page. Nothing here clears or replaces sBodyText. Calling a chapter twice writes it twice.
''' </summary>
Module PEHelp

#Region "Global Variables"
    ''' <summary>
    ''' Scratch holder for the current screenshot path. Every image block sets it just before
    ''' PlaceArticleImageBelow, so no value carries over from one block to the next. Reading it
    ''' anywhere else gives whatever path the last block left in it.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' A ReadOnly field of a Module is set once, when the module is first touched. A later change
    ''' to gsSystemPath is not picked up by this path. The path ends in a backslash, and each
    ''' subfolder below adds its own, so names join with plain concatenation. Example: gsSystemPath
    ''' &amp; "\Help\Images\PEHelp\Guide\" &amp; "nav\" &amp; "navpds.png".
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\" & "PEHelp\Guide\"
    ''' <summary>
    ''' Every bullet and numbered list in the guide is given this same span, so all lists share one
    ''' layout width. It is kept as text because the list builders receive it as a string.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
#End Region

#Region "Subs"
    ''' <summary>
    ''' Introduction. It always writes its H2, whatever gbReleaseMode is. Its two screenshots sit in
    ''' the root of the guide image folder, not in a chapter subfolder.
    ''' </summary>
    Friend Sub PEIntro(ByRef sBodyText As String)
        'Introduction
        InsertHelpH2("Introduction", sBodyText)
        ' Each sentence goes in through its own InsertHelpRow call. Because sBodyText is passed
        ' ByRef, every call extends the caller's string in place, and no local copy is built and
        ' handed back. Splitting or joining these sentences changes how many rows the introduction
        ' holds, not just its wording.
        InsertHelpRow("The Pattern Editor is a CAD or computer-aided design program.  CAD programs draw vector objects using mathematical calculations.", sBodyText)
        ' Rows are written in the order of the calls, and nothing here sorts or reorders them
        ' afterwards. This sentence therefore always follows the one above it in the finished
        ' page.
        InsertHelpRow("Patterns created in CAD programs are extremely accurate and can be printed to exact measurements.", sBodyText)
        ' The double space after each full stop stays in the string as typed. When HTML is
        ' rendered, a run of spaces in ordinary text normally shows as one space, so the extra
        ' space has no visible effect in the page.
        InsertHelpRow("This guide describes the main concepts for the Pattern Editor.  Please refer to the Pattern Editor on-screen Help for tools and features not found in this document.", sBodyText)
        ' All four introduction rows come before the first screenshot. The reader sees the
        ' introductory text first, and the two images follow it as a block.
        InsertHelpRow("The Pattern Editor on-screen help and videos provide instructions on how to use each of the commands in the program.", sBodyText)

        ' PlaceArticleImageBelow takes the body first, then the path, then the caption. The
        ' InsertHelp* calls take the text first and the body last. Keep each call's own argument
        ' order when copying lines between the two kinds.
        sImageName = sImagePath & "pehelp.png"
        ' Traced through the two string joins, the path passed here is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\pehelp.png". No chapter subfolder sits between sImagePath and
        ' the file name, which is why this call differs from the chapter images further down.
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Editor On-Screen Help")
        ' Each screenshot is followed by a divider call. Keep the pair together when adding,
        ' moving or removing an image.
        InsertHelpImageDivider(sBodyText)

        ' This assignment replaces the path left by the block above. That earlier value has
        ' already been used by its own PlaceArticleImageBelow call, so overwriting it loses
        ' nothing.
        sImageName = sImagePath & "pevideos.png"
        ' The caption is a literal string kept apart from the file name. Renaming the image file
        ' does not change its caption, and changing the caption does not change which file is
        ' shown.
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Editor Videos")
        ' The introduction ends on a divider. Whatever the caller appends next, usually another
        ' chapter's heading, starts right after this divider.
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 1. Like the introduction and Chapter 2, its H2 is written in every mode. Only the
    ''' chapter titles from Chapter 3 on depend on gbReleaseMode.
    ''' </summary>
    Friend Sub PENavigation(ByRef sBodyText As String)
        'Navigation
        InsertHelpH2("Chapter 1: Navigating the Pattern Editor", sBodyText)

        ' Sections inside a chapter are H3 headings below the chapter's H2. In this module the H3
        ' calls, rows and lists are never guarded by gbReleaseMode. Only the chapter H2 calls from
        ' Chapter 3 on are.
        InsertHelpH3("Pattern Editor Screen", sBodyText)
        ' Bullet items belong to the list opened here until EndBulletListRowHTML closes it. A
        ' heading or row added before the close lands inside the list markup.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for every item, so each bullet takes whatever colour it
        ' returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Pattern Editor screen consists of several drop-down menus across the top of the screen, a top and side toolbar, a command line, a drawing area, and a status bar.", sBodyText)
        ' Each bullet is its own call with its own GetArrowColor argument. The items of this list
        ' appear in the order the calls are written.
        AppendBulletItemHTMLArrow(GetArrowColor(), "All commands can be accessed in the drop-down menus.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "You can also access each command from the top and side toolbars.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As you move the cursor slowly over each button, the name of the command will appear.", sBodyText)
        ' This bullet and the one after it describe the two-letter command codes in words. The
        ' codes themselves appear in the screenshots added after the list closes.
        AppendBulletItemHTMLArrow(GetArrowColor(), "As a shortcut, you can also start a command by typing its two letter command code.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Each command code can be found in the drop-down menu next to command or on the command reference card found on the Help screen.", sBodyText)
        ' Each CreateBulletListRowHTML in this module is matched by one EndBulletListRowHTML
        ' before the next heading, row or image. Keep the pair balanced when adding or removing
        ' bullets.
        EndBulletListRowHTML(sBodyText)

        ' Chapter 1 screenshots sit in the "nav" subfolder. The file name must match the file on
        ' disk, because nothing here checks that it exists.
        sImageName = sImagePath & "nav\" & "navdropdownmenus.png"
        ' Three Chapter 1 screenshots follow this list one after another, each followed by its own
        ' divider, before the next H3 begins.
        PlaceArticleImageBelow(sBodyText, sImageName, "drop-down Menus")
        InsertHelpImageDivider(sBodyText)

        ' Traced out, this path is gsSystemPath & "\Help\Images\PEHelp\Guide\nav\navpds.png". The
        ' "nav\" part supplies the subfolder's trailing backslash.
        sImageName = sImagePath & "nav\" & "navpds.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Top and Side Toolbars")
        InsertHelpImageDivider(sBodyText)

        ' The third screenshot after the list. Its caption names the drawing area that the first
        ' bullet of the list mentions.
        sImageName = sImagePath & "nav\" & "navdrawingarea.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Drawing Area")
        InsertHelpImageDivider(sBodyText)

        ' This H3 starts a new section. The earlier list is already closed and the last image has
        ' its divider, so this heading is written outside any list markup.
        InsertHelpH3("Selecting a Command", sBodyText)
        ' The lead-in ends with a colon and announces three ways. The list opened next supplies
        ' exactly three bullets. Nothing counts them, so the number in this sentence must be kept
        ' in step with the bullets by hand.
        InsertHelpRow("There are three ways to select a command:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The drop-down menus.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The top and side toolbars.", sBodyText)
        ' The last of the three bullets announced by the lead-in row. Adding a fourth way would
        ' also mean changing the word "three" in the lead-in.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The two-letter keystroke combination.", sBodyText)
        ' This close ends the three-item list, so the screenshots below fall outside it.
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots follow this list. The command-code image comes first and the general
        ' commands image second, purely because of the order of the calls.
        sImageName = sImagePath & "nav\" & "navtwolettercmds.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Two Letter Command Codes")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "nav\" & "navcommands.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Selecting Commands")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Status Bar", sBodyText)
        ' This row has no span markup. The three settings it names are pictured in the screenshot
        ' right after it.
        InsertHelpRow("The status bar at the bottom of the screen displays the current drawing name, and the global settings for object color, style, and width.", sBodyText)

        sImageName = sImagePath & "nav\" & "navstatusbar.png"
        ' The caption names the three status bar settings in the same order as the row above:
        ' color, then style, then width.
        PlaceArticleImageBelow(sBodyText, sImageName, "Status Bar - Object Color, Object Style, Object Width")
        InsertHelpImageDivider(sBodyText)

        ' The Command Line section has no intro row. The bullet list opens straight after the H3,
        ' so its first bullet also serves as the section's lead-in.
        InsertHelpH3("Command Line", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The text strings carry their own span markup, so they go into the page as HTML, not as
        ' plain text. A literal "<" or "&" in new wording has to be written as its HTML entity.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Once a command has been selected, instructions for using the command will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> located near the top <span class=""txt-dkbluebold"">LEFT</span> corner of the drawing screen just below the top toolbar.", sBodyText)
        ' Each mention of the command line in this list is wrapped in the same blue span, so the
        ' term reads the same in every bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">COMMAND LINE</span> will guide you through using all the commands.", sBodyText)
        ' This is the last bullet of the Command Line list. The close call follows, and then the
        ' screenshot.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Following the instructions that appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> is crucial to the accurate execution of each command.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "nav\" & "navcommandline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Command Line")
        InsertHelpImageDivider(sBodyText)

        ' The last section of Chapter 1. It has one row and one screenshot and no list, so there
        ' is no list to open or close here.
        InsertHelpH3("Dockers", sBodyText)
        ' Two sentences sit in one row, separated by a double space that shows as a single space
        ' once rendered.
        InsertHelpRow("Docker screens will appear when more information is needed for the chosen command.  Press the X in the upper right corner of the docker screen to close the docker, when necessary.", sBodyText)

        sImageName = sImagePath & "nav\" & "navdockers.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dockers")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 2, Essential Concepts. Its screenshots come from the "concepts" subfolder.
    ''' </summary>
    Friend Sub PEConcepts(ByRef sBodyText As String)
        'Basic Concepts
        InsertHelpH2("Chapter 2: Essential Concepts", sBodyText)
        ' The chapter's single intro row comes between its H2 and its first H3. Chapters 1 and 2
        ' write their H2 in every mode, so this row always follows a chapter title.
        InsertHelpRow("This section describes the concepts and terms most essential to the successful use of the Pattern Editor.", sBodyText)

        InsertHelpH3("Clicking versus Snapping", sBodyText)
        ' The guide uses a fixed colour code. CLICK and COMMAND LINE use txt-dkbluebold, SNAP uses
        ' txt-dkgreenbold, and warnings use txt-dkredbold. New wording should keep the same
        ' classes so the terms read the same throughout.
        InsertHelpRow("The <span class=""txt-dkredbold"">most important skill</span> to master when learning to use the Pattern Editor is <span class=""txt-dkbluebold"">CLICKING</span> and <span class=""txt-dkgreenbold"">SNAPPING</span>. Some commands require <span class=""txt-dkbluebold"">CLICKING</span> on an object or anywhere inside the drawing screen and other commands require <span class=""txt-dkgreenbold"">SNAPPING</span> to an existing point on the screen.  <span class=""txt-dkbluebold"">It is critical that these instructions be followed every time.</span>", sBodyText)
        ' This row and the next define the two terms in the same order as the bullets below, CLICK
        ' first and then SNAP. Each definition therefore sits above its matching instruction.
        InsertHelpRow("<span class=""txt-dkbluebold"">CLICKING</span> is indicated when the program needs input but finding an exact point is not critical.", sBodyText)
        InsertHelpRow("<span class=""txt-dkgreenbold"">SNAPPING</span> is indicated when an exact location or point is required to execute the command correctly.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The word LEFT is blue here like CLICK, and RIGHT in the next bullet is green like SNAP.
        ' Each mouse button takes the colour of the action it performs.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To <span class=""txt-dkbluebold"">CLICK</span>, press down on the <span class=""txt-dkbluebold"">LEFT</span> mouse button and then, without dragging the mouse, let up the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        ' This bullet holds two sentences joined by a double space. It is still one list item
        ' because it is one call.
        AppendBulletItemHTMLArrow(GetArrowColor(), "To <span class=""txt-dkgreenbold"">SNAP</span>, move the cursor near the object or point and press down on the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button and then let up the <span class=""txt-dkgreenbold"">RIGHT</span> mouse button.  The <span class=""txt-dkgreenbold"">RIGHT</span> mouse button has been programmed with the Snap to Nearest Point command.", sBodyText)
        ' This closing bullet uses both colour classes in one sentence, pointing back to the two
        ' actions defined above it.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the <span class=""txt-dkbluebold"">COMMAND LINE</span> for instructions on when to <span class=""txt-dkbluebold"">CLICK</span> and when to <span class=""txt-dkgreenbold"">SNAP</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots follow the click and snap list. The file with the 2 suffix is placed
        ' first, because the order of images comes only from the order of the calls.
        sImageName = sImagePath & "concepts\" & "clicksnap2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mouse Buttons")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "concepts\" & "clicksnap.png"
        ' The second click and snap screenshot. Its caption ties it to the command line prompts
        ' rather than to the mouse.
        PlaceArticleImageBelow(sBodyText, sImageName, "Click/Snap on Command Line")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Point Types", sBodyText)
        ' The dash in this string is a literal typographic character in the source, like the
        ' apostrophe in Chapter 3. The file's encoding must keep it intact for the page to show
        ' it.
        InsertHelpRow("Pattern Editor uses two different point types to aid in the editing process – <span class=""txt-dkbluebold"">CONSTRUCTION</span> points and <span class=""txt-dkbluebold"">STANDARD</span> points.", sBodyText)

        ' The Point Types H3 has two H4 subheadings, Construction Points first and Standard Points
        ' second. This follows the order in which the row above names the two kinds.
        InsertHelpH4("Construction Points", sBodyText)
        ' In a Visual Basic string, a doubled quote writes one quote character, so the page shows
        ' the x in quotes.
        InsertHelpRow("<span class=""txt-dkbluebold"">CONSTRUCTION</span> points appear as a tiny ""x"" on each object and do not print.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The Construction list has four bullets. The first three state rules, and the last lists
        ' where the points sit on each kind of object.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Moving <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will change the shape or the location of the object on the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">CONSTRUCTION</span> points cannot be deleted without deleting the object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The display of the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points can be turned off and on under the Utilities menu.", sBodyText)
        ' This bullet separates its clauses with semicolons and commas in one sentence, so it
        ' stays a single list item. It lists the points for lines, arcs, rectangles and circles.
        AppendBulletItemHTMLArrow(GetArrowColor(), "They mark the start point and end point of each line; the start point, mid point, and end point of each arc, the four corners of a rectangle; the mid point of a circle, and one point on the circumference of the circle.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Traced out, this path is gsSystemPath & "\Help\Images\PEHelp\Guide\concepts\cp1.png".
        ' The concepts subfolder is used for every Chapter 2 screenshot.
        sImageName = sImagePath & "concepts\" & "cp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Construction Points")
        InsertHelpImageDivider(sBodyText)

        ' The second H4 under Point Types. Its row, list and image follow the same order as the
        ' Construction Points block above.
        InsertHelpH4("Standard Points", sBodyText)
        ' The opening row of the Standard Points block uses the blue span for STANDARD, matching
        ' how CONSTRUCTION is marked in the block above.
        InsertHelpRow("<span class=""txt-dkbluebold"">STANDARD</span> points are actual objects drawn and placed on the screen to mark exact locations.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Just like lines, arcs, circles, and rectangles, <span class=""txt-dkbluebold"">STANDARD</span> points can be moved separately and deleted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "These points will appear as a small cross shape and can be printed and plotted.", sBodyText)
        ' The double space before the span collapses to one space when the HTML is rendered, so it
        ' does not show in the page.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The Locate Points and Locate Mid Point tools place  <span class=""txt-dkbluebold"">STANDARD</span> points on the screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "concepts\" & "sp1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Standard Points")
        InsertHelpImageDivider(sBodyText)

        ' The Direct Distance section. Its intro row ends with a colon and leads straight into the
        ' bullet list that gives the steps.
        InsertHelpH3("Direct Distance Entry", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry allows you to draw, edit, and move objects to exact dimensions or locations.  To draw a line of a specific length using <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Line (LI) from the Create menu and <span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first point.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Drag the mouse in the direction to draw the line.", sBodyText)
        ' This bullet describes the ENTER step of direct distance entry. Later bullets in the
        ' Special Keys list and later chapters point back to the same term.
        AppendBulletItemHTMLArrow(GetArrowColor(), "On the keyboard, type the desired length of the line and press <span class=""txt-dkbluebold"">ENTER</span>.  The length entered will appear on the <span class=""txt-dkbluebold"">COMMAND LINE</span> and the line will be drawn the specified length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry will work the same way for moving objects specific distances.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Watch the <span class=""txt-dkbluebold"">COMMAND LINE</span> for <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry prompts in other tools.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two direct distance screenshots follow. The first shows the command line prompt and the
        ' second shows a typed distance, in the order of the calls.
        sImageName = sImagePath & "concepts\" & "directdistance1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Direct Distance on the Command Line")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "concepts\" & "directdistance2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Type Distance on Command Line")
        InsertHelpImageDivider(sBodyText)

        ' The Special Keys section runs on past its first screenshot. The SHIFT and CTRL keys
        ' follow further down as rows of their own, each with its own list and image, not as more
        ' bullets in this list.
        InsertHelpH3("Special Keys", sBodyText)
        InsertHelpRow("There are several keys on the keyboard that have special functions.  These keys are listed below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each key bullet starts with a blue label ending in a colon, so the key name reads as a
        ' heading inside the bullet.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ENTER KEY:</span> Press the <span class=""txt-dkbluebold"">ENTER</span> key to complete <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry or when prompted on the <span class=""txt-dkbluebold"">COMMAND LINE</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SPACE BAR:</span> To speed the editing process, press the <span class=""txt-dkbluebold"">SPACE BAR</span> to repeat the last command.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ESCAPE KEY:</span> Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to indicate completion of a task or to abort a command.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">DELETE KEY:</span> Select objects to be erased and press the <span class=""txt-dkbluebold"">DELETE</span> key to remove them from the drawing.", sBodyText)
        ' The ALT bullet gives the whole pan procedure, from pressing ALT to ending it with
        ' ESCAPE, in one item.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">ALT KEY:</span> To PAN the screen, press the <span class=""txt-dkbluebold"">ALT</span> key, <span class=""txt-dkbluebold"">CLICK</span> and hold the <span class=""txt-dkbluebold"">LEFT</span> mouse button down, and drag the mouse in the direction you wish to move the screen.  Press the <span class=""txt-dkbluebold"">ESCAPE</span> key to end Pan.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The keyboard screenshot covers the five keys listed above. The SHIFT and CTRL sections
        ' that follow have images of their own.
        sImageName = sImagePath & "concepts\" & "keyboard.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Special Keys")
        InsertHelpImageDivider(sBodyText)

        ' The SHIFT key is added as a row, not as an H3 or H4, so it stays part of the Special
        ' Keys section. Its label uses the same blue label form as the bullets above.
        InsertHelpRow("<span class=""txt-dkbluebold"">SHIFT KEY</span>: The <span class=""txt-dkbluebold"">SHIFT</span> key is used to build selection sets.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down and <span class=""txt-dkbluebold"">CLICK</span> on an object one at a time to SELECT or DESELECT it.", sBodyText)
        ' RED uses txt-redbold, not the dark-red warning class, so the text matches the colour
        ' that selected objects take on screen.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Objects will turn <span class=""txt-redbold"">RED</span> as they become selected.", sBodyText)
        ' The emphasis in this bullet comes from capital letters in plain text, not from a span
        ' class.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Objects MUST BE SELECTED before they can be edited.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Chapters 2 and 4 each use a file named shiftkey.png, one in the concepts subfolder and
        ' one in Manage. The subfolder part of the path keeps them apart.
        sImageName = sImagePath & "concepts\" & "shiftkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select - Shift Key")
        InsertHelpImageDivider(sBodyText)

        ' The CTRL key follows the same form as SHIFT: a labelled row, a short bullet list, then a
        ' screenshot and divider.
        InsertHelpRow("<span class=""txt-dkbluebold"">CTRL KEY</span>:  Hold the <span class=""txt-dkbluebold"">CTRL</span> key down to draw a perfectly straight line.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CTRL</span> key constrains the cursor to move orthogonally (Ortho Mode) - exactly horizontal or exactly vertical.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "In addition, you can use the built in ""trap angle"" to draw orthogonal lines.", sBodyText)
        ' The doubled quotes sit outside the span tags. The page shows quote marks around SNAP,
        ' and only the word inside them takes the green class.
        AppendBulletItemHTMLArrow(GetArrowColor(), "As the cursor gets close to 0, 90,180, or 270 degrees, it will ""<span class=""txt-dkgreenbold"">SNAP</span>"" exactly horizontal or vertical.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Release the <span class=""txt-dkbluebold"">CTRL</span> key to <span class=""txt-dkbluebold"">CLICK</span> to place a point or <span class=""txt-dkbluebold"">ENTER</span> a distance.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The last image of Chapter 2. The divider after it closes the chapter's output.
        sImageName = sImagePath & "concepts\" & "controlkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Ortho Mode - Control Key")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 3. From this chapter on, the H2 title is written only when gbReleaseMode is False.
    ''' The intro row below is written in both modes, so in release mode it follows straight after
    ''' the previous chapter's last image divider.
    ''' </summary>
    Friend Sub PEFolders(ByRef sBodyText As String)
        'Manage FileS
        If Not gbReleaseMode Then InsertHelpH2("Chapter 3: Managing Files", sBodyText)
        ' This row is the only text between the chapter title and the first H3. It introduces both
        ' Program Folders and Program Files.
        InsertHelpRow("This section provides details on opening and saving files and the program folders found in the Windows File Manager.  Program folders in Windows File Manager are used to organize the Pattern Editor files.", sBodyText)

        InsertHelpH3("Program Folders", sBodyText)
        ' The lead-in row for Program Folders. Its list of four bullets opens straight after it.
        InsertHelpRow("During the software installation process, several folders or directories are created.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The apostrophe here is a typographic character typed straight into the source. The file
        ' encoding has to keep it intact for the page to show it.
        AppendBulletItemHTMLArrow(GetArrowColor(), "These folders help to organize and manage the program’s files and any files that you, the user, creates.", sBodyText)
        ' The warning bullet comes second, right after the bullet that says what the folders are
        ' for.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> delete these folders. The program will not function properly if these folders are deleted.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "As you proceed through the exercises in the lessons, you will be instructed to open specific tutorial files found in the Examples folder.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "If you are unfamiliar with Windows File Manager and backing up and managing files and folders, consult your Windows documentation for assistance.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Chapter 3 screenshots come from the "files" subfolder.
        sImageName = sImagePath & "files\" & "folderspatterns.png"
        ' Traced out, this path is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\files\folderspatterns.png".
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Editor Program Folders")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Program Files", sBodyText)
        ' The row names four File menu commands. Only Open, Merge, Save and Save As get their own
        ' H4 sections below, paired as Open/Merge and Save/Save As.
        InsertHelpRow("As with most Windows applications, the File menu provides access to the Open, Merge, Save, and Save As commands.", sBodyText)

        sImageName = sImagePath & "files\" & "filemenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "File Menu")
        InsertHelpImageDivider(sBodyText)

        ' The H4 text gives both commands with their shortcuts. The row below repeats the same
        ' shortcuts inside blue spans, so the two must be changed together.
        InsertHelpH4("Open Files (CTRL O) / Merge Files (FM)", sBodyText)
        ' Only this span uses txt-dkgraybold in the module. It marks the one behaviour that
        ' separates OPEN from MERGE.
        InsertHelpRow("To open existing files, choose <span class=""txt-dkbluebold"">OPEN (CTRL O)</span> or <span class=""txt-dkbluebold"">MERGE (FM)</span> from the File menu.  <span class=""txt-dkbluebold"">OPEN (CTRL O)</span> <span class=""txt-dkgraybold"">clears the drawing window</span> before opening the selected file.  <span class=""txt-dkbluebold"">MERGE (FM)</span> adds the selected file to the existing drawing.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Browse to the location of the file.  A preview will appear in the preview window.", sBodyText)
        ' This is the last of two bullets. The close follows, and then the open file screenshot.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the file name from the list box and press <span class=""txt-dkbluebold"">OPEN</span>.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "files\" & "openfile.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Open/Merge Files")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("SAVE (CTRL S) / SAVE AS (FA)", sBodyText)
        ' The row names SAVE AS before SAVE, while the H4 above names SAVE first. The numbered
        ' steps that follow cover SAVE AS only.
        InsertHelpRow("<span class=""txt-dkbluebold"">SAVE AS (FA)</span> saves the current drawing under a new file name.  <span class=""txt-dkbluebold"">SAVE (CTRL S)</span> saves the drawing to the current name overwriting the existing file.", sBodyText)
        ' Every numbered list in the module passes True here. The list is closed by
        ' EndNumberedListRowHTML after the last step.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' No step number is passed with an item, so a step can be added or removed here without
        ' changing the other calls.
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SAVE AS (FA)</span>.  If necessary, change drives or paths to save the file in the desired location.", sBodyText)
        AppendNumberedListItemHTML("Select the file type - PatternMaster File (LAS) or Image File (PNG).", sBodyText)
        AppendNumberedListItemHTML("Type a file name in the File Name box and press <span class=""txt-dkbluebold"">SAVE</span>.", sBodyText)
        ' This close pairs with the CreateNumberedListRowHTML above. The screenshot is written
        ' after the list has ended.
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "files\" & "savefileas.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Files")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 4. The title is written only outside release mode, and the screenshots come from the
    ''' "Manage" subfolder.
    ''' </summary>
    Friend Sub PEObjects(ByRef sBodyText As String)
        'ManageObjects
        If Not gbReleaseMode Then InsertHelpH2("Chapter 4: Managing Objects", sBodyText)
        ' The chapter intro row is written in both modes and comes before the first H3, Selecting
        ' Objects.
        InsertHelpRow("Objects such as lines and arcs are the essential components of each pattern.  Understanding how to select and work with these objects is key to the successful use of the Pattern Editor.", sBodyText)

        InsertHelpH3("Selecting Objects", sBodyText)
        ' This section's row is followed directly by a screenshot. The tools list comes later
        ' under its own H4.
        InsertHelpRow("To perform editing commands, objects must first be selected.  Selecting the correct objects is critical to obtaining the desired results.", sBodyText)

        ' The folder is written "Manage" with a capital letter while the other chapter folders are
        ' lower case. Paths are used exactly as written, so this works on the case-insensitive
        ' Windows file system.
        sImageName = sImagePath & "Manage\" & "selectmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Menu")
        InsertHelpImageDivider(sBodyText)

        ' This H4 opens a bullet list directly, with no row between the heading and the list.
        InsertHelpH4("Selection Tools", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">SELECTION ARROW</span> is the default drawing mode.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To select objects one at a time, <span class=""txt-dkbluebold"">CLICK</span> on them with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select several at once by dragging a selection window around a group of objects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "When the objects are selected, they will change to the color <span class=""txt-redbold"">RED</span>.", sBodyText)
        ' Each selection tool's code is written in brackets inside the blue span, so the code
        ' reads as part of the command name. The last four bullets all follow this form.
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT ALL (SA)</span> selects all visible objects in the drawing.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT CROSSING (SC)</span> selects all visible objects inside or touching a user-drawn rectangle.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT BY COLOR (CS)</span> selects all objects the same color as the first selected object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">SELECT OBJECTS BY TYPE (BF)</span> selects all objects that match the types checked on the Select Objects docker.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Two screenshots follow the selection tools list: the selection window first, then the
        ' select-by-type docker.
        sImageName = sImagePath & "Manage\" & "selectwindow.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Window")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Manage\" & "selectobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Objects by Type")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Shift Key to Select", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The first bullet gives the reason for deselecting, and the next two give the action.
        AppendBulletItemHTMLArrow(GetArrowColor(), "It is sometimes easier to select a larger set of objects and then deselect unwanted objects than it is to avoid selecting unwanted objects in the first place.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Use the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> with the <span class=""txt-dkbluebold"">LEFT</span> mouse button to build selection sets.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To deselect objects, hold down the <span class=""txt-dkbluebold"">SHIFT </span> key and <span class=""txt-dkbluebold"">CLICK</span> on the object with the <span class=""txt-dkbluebold"">LEFT</span> mouse button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "Manage\" & "shiftkey.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "SHIFT key to Select Multiple Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Moving Objects", sBodyText)
        ' This numbered list opens straight after the H3 with no intro row, so its first step also
        ' serves as the section's lead-in.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To move objects, select the objects to move.", sBodyText)
        AppendNumberedListItemHTML("The cursor style will change from the white selection arrow to look like four arrows pointing in opposite directions as the cursor moves over the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to a point on any of the objects.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse in the direction to move the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to move the objects.", sBodyText)
        ' The five moving steps end here. One cursor screenshot follows them.
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "Manage\" & "moveobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Objects Cursor")
        InsertHelpImageDivider(sBodyText)

        ' The H3 and its first H4 are written back to back. The UnGroup H4 further down falls
        ' under the same H3.
        InsertHelpH3("Grouping Objects", sBodyText)
        InsertHelpH4("Group Objects (CTRL-G)", sBodyText)
        ' The first sentence uses spans and the second is plain text, and both sit in one row.
        InsertHelpRow("<span class=""txt-dkbluebold"">GROUP OBJECTS (CTRL G)</span> <span class=""txt-dkbluebold"">blocks</span> groups of objects so they act as one object. Group Objects also prepares pattern pieces so they can be moved around on the Print screen as a single unit to increase printing efficiency.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the objects to be grouped.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">GROUP OBJECTS (GP)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The selected objects will be grouped and can be moved around on the drawing palette and print screen as one unit.", sBodyText)
        ' This bullet and the next describe what the user sees after grouping. Both use the same
        ' terms as Chapter 2 so the reader can link them.
        AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">CONSTRUCTION</span> points will disappear when the pattern has been grouped successfully.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "An asterisk will appear in the center of grouped objects.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Grouped objects cannot be edited into other shapes. UnGroup Objects must be used to edit objects.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This note goes through InsertHelpNoteHTML. Other notes in the module are ordinary rows
        ' that start with a dark-red "NOTE:" span. The two forms are separate calls, so changing
        ' the look of one does not change the other.
        InsertHelpNoteHTML("To move patterns around on the Print screen, patterns <strong>MUST</strong> be grouped separately.", sBodyText)

        ' The second H4 under Grouping Objects. Its list has four bullets, and there is no
        ' screenshot until after it.
        InsertHelpH4("UnGroup Objects (CTRL-U)", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL U)</span> is used to <span class=""txt-dkbluebold"">unblock</span> pattern pieces that have been grouped so they can be edited.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the grouped objects to be ungrouped.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""txt-dkbluebold"">UNGROUP OBJECTS (CTRL-U)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "The objects will be ungrouped and ready for editing.", sBodyText)
        ' The (CP) in brackets is plain text, not part of the span. It repeats the command code
        ' that Chapter 6 also uses for construction points.
        AppendBulletItemHTMLArrow(GetArrowColor(), "If the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points (CP) are turned on and grouped objects are ungrouped, you will now see the <span class=""txt-dkbluebold"">CONSTRUCTION</span> points.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' One screenshot serves both the Group and UnGroup H4s. It is placed after both of their
        ' lists.
        sImageName = sImagePath & "Manage\" & "groupobjects.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Grouped and Ungrouped Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Setting Object Properties", sBodyText)
        InsertHelpH4("Object Settings", sBodyText)
        ' The Object Settings H4 follows its H3 with no row between them. This row then leads into
        ' the bullet list.
        InsertHelpRow("Object settings such as color, style, and width can be used to help organize complex drawings and speed selecting and editing objects.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "To set the color, style and width of all objects, choose <span class=""txt-dkbluebold"">OBJECT SETTINGS (OP)</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired color from the color picker.", sBodyText)
        ' The last of three bullets. The inline note that follows comes after the list closes, so
        ' it is not a list item.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired style (solid, dashed, etc.) and width and press Apply.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' This is an inline note. Its "NOTE:" label comes from the span inside the string, not
        ' from a note helper.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> These settings only affect <span class=""txt-dkbluebold"">NEW</span> objects placed in the drawing.  See <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span> to change settings for existing objects.", sBodyText)

        ' Three screenshots follow the note, each with a divider: the menu, the global settings
        ' docker and the status bar view.
        sImageName = sImagePath & "Manage\" & "objectsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Objects Menu")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Manage\" & "objsettings1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Global Object Settings")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "Manage\" & "objsettings3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Object Settings on the Status Bar")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH4("Change Object Properties", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Step one names both the selection and the command, so the list needs only three steps.
        AppendNumberedListItemHTML("To change the properties of existing objects, select the desired objects to change and choose <span class=""txt-dkbluebold"">CHANGE OBJECT PROPERTIES (CH)</span>.", sBodyText)
        AppendNumberedListItemHTML("Check the boxes next to each setting to change.", sBodyText)
        AppendNumberedListItemHTML("Make the desired changes and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        ' The numbered steps above come before this screenshot, which matches the pattern used
        ' throughout: text first, then the image.
        sImageName = sImagePath & "Manage\" & "objsettings2.png"
        ' The last image of Chapter 4. Its divider closes the chapter, and the blank line before
        ' End Sub adds nothing to the output.
        PlaceArticleImageBelow(sBodyText, sImageName, "Change Object Properties")
        InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Chapter 5. The title is written only outside release mode, and the screenshots come from the
    ''' "create" subfolder.
    ''' </summary>
    Friend Sub PECreateObjects(ByRef sBodyText As String)
        'Create Objects
        If Not gbReleaseMode Then InsertHelpH2("Chapter 5: Creating Objects", sBodyText)
        ' The chapter intro row is followed directly by the Create menu screenshot, ahead of any
        ' tool section.
        InsertHelpRow("Objects such as lines and arcs are the essential components in every pattern file.  The Create menu provides access to the tools for creating objects.", sBodyText)

        ' Traced out, this path is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\create\createmenu.png".
        sImageName = sImagePath & "create\" & "createmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Menu")
        InsertHelpImageDivider(sBodyText)

        ' Each tool in this chapter follows the same order: an H3 with the command code, one
        ' describing row, a numbered list, an optional NOTE row, then one image and its divider.
        InsertHelpH3("Line (LI)", sBodyText)
        InsertHelpRow("Line (LI) is used to create a single line.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Line (LI).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first point.  A rubber banding line will appear.", sBodyText)
        ' The Line list has three steps. Direct distance entry is offered only on the last step.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the second point.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "create\" & "lines.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Lines")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Arc (AR)", sBodyText)
        ' The row names the three points that define an arc. The numbered steps below place them
        ' in the order start, end, then mid point.
        InsertHelpRow("Arc (AR) creates a three point arc when the two end points and a point along the arc are specified.  This object is used to create armscye, neckline, waistline, and other precise curves.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Arc (AR).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the start point for the arc.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the end point of the arc.  A rubber banding arc will appear to guide you in placing the mid point.", sBodyText)
        ' The mid point is placed last, after the rubber band arc mentioned in the step above has
        ' appeared.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the mid point of the arc.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "create\" & "arcs.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Arcs")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Circle (CI)", sBodyText)
        ' Circle is defined by centre and radius. The list below places the centre first and the
        ' radius second.
        InsertHelpRow("Circle (CI) creates a circle based on a center point and a radius.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Circle (CI) from the Create menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the center point for the circle. A rubber banding circle representing the circumference of the circle moves with the cursor.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the second point as the radius of the circle.", sBodyText)
        ' The fourth step repeats the radius entry through direct distance. It adds a way to give
        ' the same second point rather than a new action.
        AppendNumberedListItemHTML("Use <span class=""txt-dkbluebold"">DIRECT DISTANCE</span> entry by typing the radius on the <span class=""txt-dkbluebold"">COMMAND LINE</span> and pressing the <span class=""txt-dkbluebold"">ENTER</span> key.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' This note sits straight after the numbered list closes and before the screenshot, so it
        ' reads as part of the Circle section.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> The Calculator on the Utilities menu can calculate the radius for circles of a specified circumference.", sBodyText)

        sImageName = sImagePath & "create\" & "circles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Circles")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rectangle (RE)", sBodyText)
        ' The Rectangle row and list describe two corners. The NOTE row after the list gives the
        ' typed forms for the opposite corner.
        InsertHelpRow("Rectangle (RE) creates a horizontal or vertical rectangle by placing points at opposite corners.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Rectangle (RE).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the first corner of the rectangle.", sBodyText)
        AppendNumberedListItemHTML("Drag the mouse UP and to the right.  A green rubber banding rectangle will appear to guide you in placing the opposite corner.", sBodyText)
        ' The rectangle's second corner step. The NOTE after the list explains what may be typed
        ' at this step.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to place the opposite corner of the rectangle.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' In the sample 5,8 the first number is the width and the second the height, giving a
        ' shape 5 units wide and 8 units high. Swapping the numbers in the text would swap the
        ' sides described.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> You can <span class=""txt-dkbluebold"">ENTER</span> the diagonal distance from the first point to the opposite diagonal corner or <span class=""txt-dkbluebold"">ENTER</span> the width (first) and height (second) for the rectangle. Example: 5,8 will create a rectangle that is 5 units (inches or centimeters) wide and 8 units (inches or centimeters) high.", sBodyText)

        sImageName = sImagePath & "create\" & "rectangles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Rectangles")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Text (TE)", sBodyText)
        InsertHelpRow("Text (TE) is used to add labels, titles, or notes to a drawing.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Text (TE).", sBodyText)
        ' The Text Editor opens at this step. The next step covers its settings and placing the
        ' text.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place a starting point for the text and the Text Editor appears.", sBodyText)
        AppendNumberedListItemHTML("Set the font, text height, rotation and color as desired and type the text.  To create multiple lines of text, press <span class=""txt-dkbluebold"">ENTER</span> at the end of each line and press Apply to place the text.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This note explains how to edit placed text. It comes before the screenshot, like the
        ' notes for Circle and Rectangle.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> To change properties for text already placed, select the text and choose the Text (TE) command.  The text will appear in the Text Editor.", sBodyText)

        sImageName = sImagePath & "create\" & "text.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Text")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 6. The title is written only outside release mode, and the screenshots come from the
    ''' "edit" subfolder.
    ''' </summary>
    Friend Sub PEEditObjects(ByRef sBodyText As String)

        'Edit objects
        If Not gbReleaseMode Then InsertHelpH2("Chapter 6: Editing Objects", sBodyText)
        ' The intro row names three tools. Only Mirror and Offset have their own H3 under those
        ' names below, and locating is covered by the Locate Mid Point and Locate Points sections.
        InsertHelpRow("The Tools menu provides access to the pattern editing tools such as Locate, Mirror, and Offset.", sBodyText)

        sImageName = sImagePath & "edit\" & "toolsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tools Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Intersect (IN)", sBodyText)
        ' The first tool section of the chapter, placed after the Tools menu screenshot.
        InsertHelpRow("Intersect (IN) lengthens or shortens objects to meet other objects.  Intersect is useful for cleaning up areas of the pattern where lines criss-cross but are supposed to end in a point or a T-shaped intersection.", sBodyText)
        ' This warning goes before the numbered steps so that the restriction is read before the
        ' procedure.
        InsertHelpNoteHTML("The Intersect (IN) command ONLY functions on lines and arcs.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Intersect (IN).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to be trimmed or extended.", sBodyText)
        ' Three steps in a row speak of clicking the first object. The third of them, set apart by
        ' the bold class, states which side is kept.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> directly on the object and not on a construction point.", sBodyText)
        ' The boldtext class sets this step apart as the rule that decides which side of the
        ' object Intersect keeps.
        AppendNumberedListItemHTML("<span class=""boldtext"">The side of the object clicked will be the side of the object retained after Intersect.</span>", sBodyText)

        ' The blank line above still lies inside the open numbered list. No End call comes before
        ' this step, so it is part of the same list.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to trim or extend to.", sBodyText)
        AppendNumberedListItemHTML("The first object will be trimmed or extended to the second object.", sBodyText)
        ' The Intersect list ends here with six steps.
        EndNumberedListRowHTML(sBodyText)

        ' File names in the "edit" folder are written in mixed case, unlike most other chapters.
        ' They are used as written.
        sImageName = sImagePath & "edit\" & "Intersect.png"
        ' Traced out, this path is gsSystemPath & "\Help\Images\PEHelp\Guide\edit\Intersect.png".
        PlaceArticleImageBelow(sBodyText, sImageName, "Intersect - Shorten and Lengthen")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Mid Point (LM)", sBodyText)
        InsertHelpRow("Locate Mid Point (LM) places a point at the mid point of a selected line or arc.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Locate Mid Point asks for the selection first and the command second, the reverse of
        ' Intersect, where the command is chosen first.
        AppendNumberedListItemHTML("Select the object on which to locate the point.", sBodyText)
        AppendNumberedListItemHTML("Choose Locate Mid Point (LM). A point will be placed at the mid point of the line or arc.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "LocateMidPoint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Mid Point")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Locate Points (LP)", sBodyText)
        InsertHelpRow("Locate Points (LP) allows precise placement of a point on a line or arc.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the object on which to locate the point and choose Locate Points (LP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the object to measure from. The Locate Points box will appear.", sBodyText)
        AppendNumberedListItemHTML("Choose to locate a single point or multiple points in the Locate Points box.", sBodyText)
        AppendNumberedListItemHTML("If placing a single point, <span class=""txt-dkbluebold"">ENTER</span> the distance for placement of the point.", sBodyText)
        ' Single and multiple placement are two alternative steps in one list. One screenshot
        ' after the list covers both.
        AppendNumberedListItemHTML("If placing multiple points, select Multiple Points, <span class=""txt-dkbluebold"">ENTER</span> the desired number of points and press the Apply button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "LocatePoints.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Locate Single and Multiple Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Mirror Objects (MI)", sBodyText)
        InsertHelpRow("Mirror (MI) creates a mirror image copy of selected objects. The original selection is retained. Use the Mirror command to save time in drawing symmetrical objects (a pocket, a bodice back, etc.). Simply draw one side of the object, then make a mirror copy to create the other side.", sBodyText)
        ' The mirror line note goes through the note helper and sits before the steps, so it is
        ' read before the procedure, as with Intersect.
        InsertHelpNoteHTML("If a mirror line is not already in the desired location, place a line about which to mirror the objects. The mirror line will be deleted upon finishing the tool.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be mirrored.", sBodyText)
        AppendNumberedListItemHTML("Choose the Mirror (MI) command.", sBodyText)
        ' The doubled quotes write quote marks around mirrored in the page. CLICK is plain text in
        ' this step, without a span.
        AppendNumberedListItemHTML("CLICK on the mirror line. The selection will be ""mirrored"" about the line and the mirror line will be deleted. The mirrored image will be the same distance away from the mirror line as the original objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "Mirror.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Mirror Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move Point (MP)", sBodyText)
        InsertHelpRow("Move Point (MP) moves a point on an object to a new location changing the size or shape of the objects that are defined by that point.", sBodyText)
        ' Move Point has two H4 subsections, one object first and then a shared point. Each has
        ' its own numbered list and screenshot.
        InsertHelpH4("To move one point on one object:", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object containing the point to be moved.", sBodyText)
        ' The SNAP in this step uses the green class, as the Chapter 2 colour code sets for
        ' snapping.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point to be moved.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP or <span class=""txt-dkbluebold"">ENTER</span> a distance to set the point in the new location.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "MoveOnePoint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move One Point on One Object")
        InsertHelpImageDivider(sBodyText)

        ' The second Move Point case. Its list is closed and imaged on its own, separate from the
        ' first case.
        InsertHelpH4("To move a point shared by more than one object:", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Move Point (MP).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point shared by two or more objects to be moved.", sBodyText)
        ' The words step 2 here mean the SNAP item just above, which is the second call in this
        ' list. Reordering these steps would make the reference point at the wrong item.
        AppendNumberedListItemHTML("After the points are selected, all objects with points at the location defined in step 2 will drag with the cursor to provide a dynamic preview of the objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span>, SNAP, or <span class=""txt-dkbluebold"">ENTER</span> a distance to set the points in a new location. The point is moved to the new location and the size and/or shape of the selected objects are changed.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "MoveMultiplePoints.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Shared Points")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Offset (OF)", sBodyText)
        ' The Offset row gives the description, its uses and the space bar repeat in one row. The
        ' last numbered step repeats the space bar hint.
        InsertHelpRow("Offset (OF) creates a parallel matching line or arc at a specified distance from a selected object. The new object can be drawn on either side of the original and will be the same type (line or arc) as the original. Use the Offset (OF) command to create facings and add seam allowances. Press the spacebar to repeat Offset.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Offset (OF).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the desired offset distance and press the Apply button.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to offset.", sBodyText)
        AppendNumberedListItemHTML("Move the mouse and a green preview of the offset object will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the side to place the offset object", sBodyText)
        ' The last Offset step. The close follows, and then one screenshot.
        AppendNumberedListItemHTML("Press Apply or <span class=""txt-dkbluebold"">SPACE BAR:</span> to repeat Offset.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "Offset.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Offset Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Scissors (BR)", sBodyText)
        ' The row states that Scissors works only on lines and arcs. It is stated inline, not
        ' through the note helper used for Intersect.
        InsertHelpRow("Scissors (BR) breaks one object into two objects.  The Scissors (BR) tool only works on lines and arcs.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Locate a point on the object where the break is to occur if there is not a construction point at the desired location.", sBodyText)
        AppendNumberedListItemHTML("Choose Scissors (BR)from the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the object to be cut.", sBodyText)
        ' The step offers two outcomes, a cut at one point or a gap. One screenshot follows.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> twice to the point placed on the object to cut it at that point or move the mouse to create a gap.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "Scissors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scissors")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Segment (SG)", sBodyText)
        ' Segment's row is brief because its note after the list adds the link to the slash tools
        ' in Chapter 10.
        InsertHelpRow("Segment (SG) can be used to break a line or arc into two or more lines or arcs.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the line or arc to segment.", sBodyText)
        AppendNumberedListItemHTML("Choose Segment (SG). The Segment Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the number of segments to create.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button.", sBodyText)
        ' Closing the Segment list here keeps the NOTE row that follows outside the numbered
        ' steps.
        EndNumberedListRowHTML(sBodyText)
        ' Another inline note, placed after the list closes so it falls outside the numbered
        ' steps.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> Segment can be used prior to launching the Slash/Spread or Slash/Pivot tools for repeat slashing. To see the breaks, turn on <span class=""txt-dkbluebold"">CONSTRUCTION</span> points (CP).", sBodyText)

        sImageName = sImagePath & "edit\" & "Segment.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Segment")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Square Line (SQ)", sBodyText)
        ' Square Line's list has five steps, the last being an optional flip.
        InsertHelpRow("Square Line (SQ) draws a line perpendicular to an existing line or arc at the end point selected.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the line or arc to square.", sBodyText)
        AppendNumberedListItemHTML("Choose Square Line (SQ).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end point of the line from which to square the new line. <span class=""txt-dkbluebold"">ENTER</span> the length of the squared line from the point selected in step 2.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to draw the squared line.", sBodyText)
        AppendNumberedListItemHTML("Press the Flip button to change the direction of the squared line, if necessary.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "edit\" & "SquareLine.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Square Line")
        InsertHelpImageDivider(sBodyText)

        ' Undo has no list. Its two rows carry the whole description, and the bold span marks the
        ' rule about using it again and again.
        InsertHelpH3("Undo (CTRL-Z)", sBodyText)
        InsertHelpRow("Undo reverses the last drawing or editing operation performed by a tool.  <span class=""boldtext"">Used repeatedly, it will continue to reverse operations in the opposite order drawn until the last save operation.</span>", sBodyText)
        ' The second Undo row gives the action and examples of what is reversed.
        InsertHelpRow("To reverse the last operation performed, choose Undo (CTRL-Z).  The last operation is undone; a drawn object will disappear, an erased object will reappear, etc.", sBodyText)

        ' The last image of Chapter 6. Its divider closes the chapter's output.
        sImageName = sImagePath & "edit\" & "Undo.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Undo")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 7. A line continuation splits the If statement, but it is still a single-line If:
    ''' only the H2 call depends on gbReleaseMode.
    ''' </summary>
    Friend Sub PETransformObjects(ByRef sBodyText As String)
        'Transform  Objects
        If Not gbReleaseMode Then _
            InsertHelpH2("Chapter 7: Transforming Objects", sBodyText)

        ' The intro row names five commands. Copy, Flip, Rotate and Scale each appear below in
        ' more than one section.
        InsertHelpRow("The Transform menu provides access to the commands for changing groups of objects including Align, Copy, Flip, Rotate, and Scale.", sBodyText)

        ' Traced out, this path is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\transform\transformmenu.png".
        sImageName = sImagePath & "transform\" & "transformmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Transform Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Align (AL)", sBodyText)
        InsertHelpRow("Align (AL) rotates a piece to meet another piece.  Align (AL) can be used to create collars and facings and to  check the shape of armscye and neckline curves and other pattern parts that must match.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to align and choose Align (AL).", sBodyText)
        ' The four SNAP steps run selected first point, selected second point, target first point,
        ' then target second point. Align pairs them in that order.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the first point on the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second point on the selected objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the first point on the target objects.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second point on the target objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Both Align screenshots use the caption "Align Objects". They are told apart only by file
        ' name.
        sImageName = sImagePath & "transform\" & "Align1.png"

        PlaceArticleImageBelow(sBodyText, sImageName, "Align Objects")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "transform\" & "Align2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Align Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Copy Objects (CO)", sBodyText)
        InsertHelpRow("Copy Objects (CO) makes an exact duplicate of the chosen object or objects.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select one or more objects to copy and choose  Copy Objects (CO).  The Copy Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the number of copies and press Apply.", sBodyText)
        ' This long step explains that the two points set the offset distance and direction, and
        ' that neither point needs to be on the objects.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the starting point for the offset of each copy.  The distance and angle from this point to the next point will be used as the offset distance and direction for each new copy relative to the previous.  Neither point has to actually be on or even near the objects being copied.", sBodyText)
        ' This step carries the CTRL hint from Chapter 2, including the rule to release CTRL
        ' before clicking.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to place the ending point for the offset of the copies.  Hold the <span class=""txt-dkbluebold"">CTRL</span> key down to place them exactly horizontal or exactly vertical.  Release the <span class=""txt-dkbluebold"">CTRL</span> key BEFORE clicking or entering a distance.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "transform\" & "Copy.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Copy Objects")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Flip Horizontal (FH) ", sBodyText)
        InsertHelpRow("Flip Horizontal (FH) changes the orientation of objects right side up or upside down around a horizontal axis.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
        ' The Flip Horizontal list has two steps. The flip happens when the command is chosen.
        AppendNumberedListItemHTML("Choose Flip Horizontal (FH).  The objects will be flipped around a horizontal axis.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "transform\" & "FlipHorz.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flip Horizontal")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Flip Vertical (FV)", sBodyText)
        InsertHelpRow("Flip Vertical (FV) changes the orientation of objects from <span class=""txt-dkbluebold"">LEFT</span> to right or right to <span class=""txt-dkbluebold"">LEFT</span> around a vertical axis.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to be flipped.", sBodyText)
        ' Flip Vertical mirrors the Flip Horizontal block above call for call, changing only the
        ' axis and file name.
        AppendNumberedListItemHTML("Choose Flip Vertical (FV).  The objects will be flipped around a vertical axis.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "transform\" & "FlipVert.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Flip Vertical")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rotate by Angle (RA)", sBodyText)
        InsertHelpRow("Rotate by Angle (RA) rotates selected objects around a pivot point. The angle of rotation is defined by entering the degrees to rotate.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the object(s) to be rotated.", sBodyText)
        AppendNumberedListItemHTML("Choose Rotate by Angle (RA).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to set the pivot point. The Rotate by Angle box will appear.", sBodyText)
        ' In this sample, a positive angle such as 90 turns the objects counter clockwise and a
        ' negative one such as -90 turns them clockwise.
        AppendNumberedListItemHTML("Set the rotation angle to the desired degrees. A positive number will rotate <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span> and a negative number will rotate <span class=""txt-dkbluebold"">CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button and the objects will rotate.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "transform\" & "RotateAngle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate by Angle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Rotate by Units (RU)", sBodyText)
        ' Rotate by Units takes a distance in working units instead of degrees. Its list gains a
        ' step that sets the axis line.
        InsertHelpRow("Rotate by Units (RU) rotates selected objects around a pivot point. The angle of rotation is defined by entering the distance to rotate in the default working units (inches or centimeters). The pattern piece will rotate on the pivot point of a defined line.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Select the objects to rotate and choose Rotate by Units (RU).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to set the pivot point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> or SNAP to select a point as the other end of the rotation’s axis line. The Rotate by Units box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the desired distance to rotate.", sBodyText)
        AppendNumberedListItemHTML("Set the rotation direction for the objects to <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span>.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button and the objects will rotate.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "transform\" & "RotateUnits.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Rotate by Units - Inches or Centimeters")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Scale Objects (SZ)", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The Scale section opens with no intro row, so its first numbered step holds the
        ' description.
        AppendNumberedListItemHTML("Scale (SZ) changes the height or width (or both) of selected objects.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to scale and choose Scale (SZ) from the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the horizontal (width) and vertical (height) scale percentages as desired.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to scale the objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The last image of Chapter 7. Its divider closes the chapter's output.
        sImageName = sImagePath & "transform\" & "Scale.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Scale Objects")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 8. The title is written only outside release mode.
    ''' </summary>
    Friend Sub PEZooms(ByRef sBodyText As String)
        'Zooms
        If Not gbReleaseMode Then InsertHelpH2("Chapter 8: Zooms", sBodyText)

        ' The single intro row sits between the chapter title and the menu screenshot. There is no
        ' H3 in this chapter.
        InsertHelpRow("Zooms provide the ability to view the entire drawing at its maximum magnification or some smaller portion of the drawing. This allows precise editing.  Zooms can be accessed from the drop-down menu.", sBodyText)

        ' The Zooms screenshots come from the "edit" subfolder, not from a folder of their own.
        ' Moving or renaming these files means changing these paths.
        sImageName = sImagePath & "edit\" & "zoomsmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zooms Menu")
        InsertHelpImageDivider(sBodyText)

        ' This list follows the menu screenshot, so the descriptions come after the image they
        ' describe.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom All (ZA)</span> makes the entire drawing appear on the screen at its largest magnification.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom Window (ZW)</span> allows you to drag a window around an area to magnify its contents.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom In (ZI)</span> enlarges the image size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom Out (ZO)</span> reduces the image size.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom Previous (ZP)</span> returns to the previous zoom factor.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Zoom Selected (ZS)</span> zooms selected objects to their largest magnification.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-dkbluebold"">Pan (ALT)</span> shifts the view without changing the drawing magnification.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Traced out, this path is gsSystemPath & "\Help\Images\PEHelp\Guide\edit\zooms.png".
        sImageName = sImagePath & "edit\" & "zooms.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Zooms")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 9. The title is written only outside release mode, and the screenshots come from the
    ''' "measure" subfolder.
    ''' </summary>
    Friend Sub PEMeasureObjects(ByRef sBodyText As String)
        'Measure Objects
        If Not gbReleaseMode Then _
            InsertHelpH2("Chapter 9: Measuring Objects", sBodyText)

        ' The chapter intro row is followed by the Measure menu screenshot, and then by three H3
        ' sections.
        InsertHelpRow("There are multiple ways to measure objects in the program.", sBodyText)

        sImageName = sImagePath & "measure\" & "measuremenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure Menu")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Command Line Measure", sBodyText)
        ' This section is one row and one screenshot, with no list.
        InsertHelpRow("Command Line - select one or more objects by CLICKING on them or dragging a selection window around them. Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down to select multiple objects. The lengths of all the selected objects will be totaled and  displayed on the <span class=""txt-dkbluebold"">COMMAND LINE</span>.", sBodyText)

        sImageName = sImagePath & "measure\" & "measurecmdline.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Command Line Measure")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Measure Angle (MA)", sBodyText)
        InsertHelpRow("Measure Angle (MA) determines the angle between two lines and reports the result.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose Measure Angle (MA).", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the vertex of the angle (point where two lines intersect or meet at a point; often the point of a dart.) SNAP to the first end point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the second end point.", sBodyText)
        AppendNumberedListItemHTML("The angle is displayed in the Measure Angle box.", sBodyText)
        ' The sign rule here matches Rotate by Angle in Chapter 7: clockwise is negative and
        ' counter clockwise is positive.
        AppendNumberedListItemHTML("Angles measured <span class=""txt-dkbluebold"">CLOCKwise</span> will be a negative number and angles measured <span class=""txt-dkbluebold"">COUNTER CLOCKwise</span> will be a positive number.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "measure\" & "measureangle.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measure Angle")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Tape Measure (TM)", sBodyText)
        ' The Tape Measure row holds the first step, and the bullet list that follows gives the
        ' rest.
        InsertHelpRow("Choose Tape Measure (TM).", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select one or more objects and press the 1 button. Hold the <span class=""txt-dkbluebold"">SHIFT</span> key down to select multiple objects.", sBodyText)
        ' The 1 and 2 in these bullets are button labels in the program's window, written as plain
        ' text.
        AppendBulletItemHTMLArrow(GetArrowColor(), "Lengths of each object will be added together and the total displayed next to the 1 button.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor(), "Select another set of objects and press the 2 button. The total length will be displayed.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The last image of Chapter 9. Its divider closes the chapter.
        sImageName = sImagePath & "measure\" & "measuretape.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Tape Measure")
        InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Chapter 10. The title is written only outside release mode, and the screenshots come from
    ''' the "design" subfolder.
    ''' </summary>
    Friend Sub PEDesign(ByRef sBodyText As String)
        If Not gbReleaseMode Then _
            InsertHelpH2("Chapter 10: Designing Styles", sBodyText)

        ' The chapter intro row names the design commands. The Design menu screenshot follows it,
        ' ahead of the first H3.
        InsertHelpRow("The Design menu includes the commands for editing patterns to create new styles such as Dart Transfer, Slash and Spread, and Slash and Pivot.", sBodyText)

        ' Traced out, this path is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\design\designmenu.png".
        sImageName = sImagePath & "design\" & "designmenu.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Menu")
        InsertHelpImageDivider(sBodyText)

        'Design
        InsertHelpH3("Dart Transfer", sBodyText)
        ' The dart procedure is one numbered list. The note after it closes the list, so the note
        ' does not get a number.
        InsertHelpRow("<span class=""txt-dkbluebold"">DART TRANSFER (DT)</span> is used to rotate darts to create new styles.  A point for transferring the dart may be placed on the line or arc with <span class=""txt-dkbluebold"">LOCATE POINTS (LP)</span> prior to beginning the Dart Transfer process.", sBodyText)

        ' The ten Dart Transfer steps form one numbered list. Keep them between this open call and
        ' the matching close.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Determine the point on the line or arc for the new dart opening.  Use <span class=""txt-dkbluebold"">LOCATE POINTS (LP)</span>, if necessary.", sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">DART TRANSFER (DT)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the point placed for the new dart opening.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point with the right mouse button.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of one dart leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the other dart leg.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to be rotated to form the new dart and press Apply.", sBodyText)
        ' The percentage range runs from 1 to 100. For example, entering 50 rotates half of the
        ' dart.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the percentage of the dart to be rotated from 1 to 100%.", sBodyText)
        AppendNumberedListItemHTML("Specify whether selected objects should be rotated <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span> to close the dart.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button.  The new dart will be automatically created.", sBodyText)
        EndNumberedListRowHTML(sBodyText)


        ' The note holds follow-up steps after the dart is created. It sits between the list's
        ' close and the screenshots.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> To complete the new dart, choose Line (LI), <span class=""txt-dkgreenbold"">SNAP</span> to the dart point, and then <span class=""txt-dkgreenbold"">SNAP</span> to the new dart end. Select and delete the original dart legs if no longer needed.", sBodyText)

        ' The dart screenshots appear in the order of these calls (2, 3, then 1), not in the order
        ' of their file-name digits.
        sImageName = sImagePath & "design\" & "DesignDart2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "design\" & "DesignDart3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Dart Transfer")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "design\" & "DesignDart1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Design Darts")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Move Dart Point (MD)", sBodyText)
        ' The closing tag here is in capitals. HTML tag names are not case sensitive, so it still
        ' closes the span opened before MOVE DART POINT.
        InsertHelpRow("<span class=""txt-dkbluebold"">MOVE DART POINT (MD)</SPAN> relocates the dart end point away from the apex of the bust point. This changes a working dart into a design dart.", sBodyText)
        ' The precondition note comes before the steps, so the reader closes the dart ends before
        ' starting.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> Dart ends must be closed before using Move Dart Point. (See True Dart)", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">MOVE DART POINT (MD)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the center line of the dart to change.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on one dart leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the other dart leg.", sBodyText)
        ' The Move Dart Point box appears at this step. The last step then enters the distance in
        ' that box.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point. The Move Dart Point box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the distance to move the dart point away from the original point and press Apply.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' One screenshot follows the Move Dart Point list.
        sImageName = sImagePath & "design\" & "DesignMD1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Move Dart Point")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Place Symbol (PS)", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">PLACE SYMBOL (PS)</span> is used to add pattern marking symbols such as buttonholes and grainlines.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' Place Symbol's list has twelve steps, from opening the box to closing it.
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">PLACE SYMBOL (PS)</span>.  The Place Symbols box will appear.", sBodyText)
        AppendNumberedListItemHTML("Select the desired symbol from the list box.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the Length or Diameter if applicable.  <span class=""txt-dkbluebold"">ENTER</span> the number of copies.  Set the offset distance if the number of copies is greater than 1. Set the direction either horizontal or vertical.", sBodyText)
        AppendNumberedListItemHTML("Press the Place button and then <span class=""txt-dkbluebold"">CLICK</span> or SNAP the symbol to the desired location.", sBodyText)
        AppendNumberedListItemHTML("You can add multiple copies of the same symbol by repeatedly pressing the Place button.", sBodyText)
        AppendNumberedListItemHTML("To change the orientation and scale, select the symbol and choose the command on the Place Symbols docker.", sBodyText)
        AppendNumberedListItemHTML("To rotate the symbol 90 degrees, press Rotate.", sBodyText)
        AppendNumberedListItemHTML("To flip the symbol up-side down or right-side-up, press one of the Flip buttons.", sBodyText)
        AppendNumberedListItemHTML("To tilt the symbol one degree at a time, press the Tilt + or Tilt - buttons.", sBodyText)
        ' In this sample, 200 in both the X and Y boxes doubles the symbol's size, and the values
        ' may differ so each axis scales on its own.
        AppendNumberedListItemHTML("To change the size of the symbol, <span class=""txt-dkbluebold"">ENTER</span> new X and Y values in the boxes and press the Scale button.  For example, to double the size, <span class=""txt-dkbluebold"">ENTER</span> a 200 in the X and Y boxes and press Scale.  The X and Y values do not have to be the same.", sBodyText)
        AppendNumberedListItemHTML("To align the symbol to another object, press the Align button.  This works in the same manner as the Align command under the Tools menu.", sBodyText)
        AppendNumberedListItemHTML("When finished placing and adjusting symbols, close the Place Symbols box.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The one Place Symbol screenshot comes after all twelve steps.
        sImageName = sImagePath & "design\" & "DesignSymbols.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Place Symbol")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Slash/Pivot (SV)", sBodyText)
        ' The slash procedures expect the slash lines to be drawn already, and the notes after
        ' each list give the fallback tools to use when objects do not break.
        InsertHelpRow("<span class=""txt-dkbluebold"">SLASH/PIVOT (SV)</span> is used in the creation of styles where one section of a pattern piece is rotated around a pivot point, such as for an A-line skirt. This tool assumes that the slash lines have been drawn prior to launching the tool.  Use the Intersect (IN) command to trim or extend the slash line to the lines being broken.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SLASH/PIVOT (SV)</span>.", sBodyText)
        ' The pivot point is snapped before the other end of the pivot line, and the objects are
        ' selected after both.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the pivot point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the other end of the pivot line.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to pivot and press the Apply button. The Slash/Pivot box appears.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the amount to pivot in the default working units (inches or centimeters).", sBodyText)
        AppendNumberedListItemHTML("Choose the direction <span class=""txt-dkbluebold"">CLOCKwise</span> or <span class=""txt-dkgreenbold"">COUNTER CLOCKwise</span> to pivot the selected objects.", sBodyText)
        AppendNumberedListItemHTML("Press Apply to pivot the selected objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' The NOTE row follows the list's close, so it is not numbered.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> Objects will fail to break if the slash line does not directly touch the objects to be slashed. Objects can be broken with the Scissors (BR) or Segment (SG) commands prior to entering the Slash/Pivot process to ensure the correct lines will pivot.", sBodyText)

        ' Traced out, this path is gsSystemPath &
        ' "\Help\Images\PEHelp\Guide\design\DesignSlashPivot.png".
        sImageName = sImagePath & "design\" & "DesignSlashPivot.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Slash and Pivot")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Slash/Spread (SS)", sBodyText)
        ' Slash/Spread repeats the assumption about pre-drawn slash lines from the Slash/Pivot row
        ' above.
        InsertHelpRow("<span class=""txt-dkbluebold"">SLASH SPREAD (SS)</span> aids in the creation of yokes, gathered skirts, and pleats. This tool assumes that the slash lines have been drawn prior to launching the tool.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">SLASH/SPREAD (SS)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the slash line. The Select Objects box will appear.", sBodyText)
        AppendNumberedListItemHTML("Select the objects to move and press Apply. The Slash/Spread box will appear.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">ENTER</span> the amount to spread in the default working units (inches or centimeters).", sBodyText)
        ' The four directions are named in one step. LEFT takes the blue span while up, down and
        ' right are plain text.
        AppendNumberedListItemHTML("Choose the direction to move the selected objects. Use the option buttons to select up, down, right, or <span class=""txt-dkbluebold"">LEFT</span>.", sBodyText)
        AppendNumberedListItemHTML("Press Apply to spread the selected objects.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' A separate NOTE row for Slash/Spread, worded apart from the Slash/Pivot note, so each
        ' can be changed alone.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span> Objects will fail to break if the slash line does not directly touch the objects to be slashed. If objects fail to break, use the Scissors (BR) or Segment (SG) commands to break the objects.", sBodyText)

        sImageName = sImagePath & "design\" & "DesignSlashSpread.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Slash and Spread")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("True Dart (TD)", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">TRUE DART (TD)</span> is used to close off the open end of a dart.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Choose <span class=""txt-dkbluebold"">TRUE DART (TD)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line the dart will fold into.", sBodyText)
        ' The words step 2 here mean the CLICK item just above, which is the second call in this
        ' list. Reordering the steps would break the reference.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end of the dart leg attached to the line clicked on in step 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the dart point.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to the end point of the other dart leg.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span>  If the dart is a vertical dart (i.e. waistline or shoulder), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the center of the pattern piece.", sBodyText)
        ' This row and the one above give the vertical and horizontal cases as two separate rows.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span>  If the dart is a horizontal dart (i.e. elbow, center, or side), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the bottom of the pattern piece.", sBodyText)

        ' Two True Dart screenshots follow, the general view first and then the vertical and
        ' horizontal cases.
        sImageName = sImagePath & "design\" & "DesignTrueDart.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "True Dart")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "design\" & "DesignTrueVertHorz.png"
        ' This call passes no caption text, unlike the other image calls in the module.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("True Pleat (TP)", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">TRUE PLEAT (TP)</span> is used to close off the open end of a pleat correctly.", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The first True Pleat step names the command only, in a blue span.
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">TRUE PLEATS (TP)</span>.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkbluebold"">CLICK</span> on the line 1, the line the pleat will fold into.", sBodyText)
        ' Step 2 here means the CLICK item just above, the second call in this list.
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 2,  the end of the pleat leg attached to the line chosen in Step 2.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 3, the other end of the pleat leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 4, the first end of the second pleat leg.", sBodyText)
        AppendNumberedListItemHTML("<span class=""txt-dkgreenbold"">SNAP</span> to point 5 the other end of the second pleat leg.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' This plain result row sits between the list's close and the two NOTE rows.
        InsertHelpRow("The open end of the pleat will be closed correctly and ready for seam allowance placement.", sBodyText)
        ' These two NOTE rows repeat the True Dart notes word for word, as separate string
        ' literals. Editing one pair does not change the other.
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span>  If the dart is a vertical dart (i.e. waistline or shoulder), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the center of the pattern piece.", sBodyText)
        InsertHelpRow("<span class=""txt-dkredbold"">NOTE: </span>  If the dart is a horizontal dart (i.e. elbow, center, or side), <span class=""txt-dkbluebold"">CLICK</span> on the line closest to the bottom of the pattern piece.", sBodyText)

        sImageName = sImagePath & "design\" & "DesignTruePleats.png"
        ' No divider call follows this image. When this chapter is the last one called, the page
        ' ends on the True Pleat screenshot; otherwise the next output follows it directly.
        PlaceArticleImageBelow(sBodyText, sImageName, "True Pleat")
    End Sub
#End Region

End Module
