Imports DorriVan.modGlobals

''' <summary>
''' Builds the Get Fit help articles as HTML text, one Friend Sub per article, each passing the
''' caller's sBodyText by reference through a fixed run of heading, row, note, bullet list, divider
''' and image helper calls, so the order of the calls is the order of the article. Image paths are
''' joined from the sImagePath root, or from the sImageSubPath folder that each fit-garment Sub sets
''' first, and go to PlaceArticleImageBelow through the module field sImageName. Some Subs choose
''' their folder and images from udtGlobal.ProgramFlag, which this module only reads, while others
''' fix one folder. Every bullet in the module is appended between a CreateBulletListRowHTML and its
''' matching EndBulletListRowHTML. No Sub here calls another, so the caller picks the article and
''' supplies the string.
''' </summary>
Module modArticlesGetFit

    ''' <summary>
    ''' Scratch path shared by every article Sub. Each image call is preceded by a fresh assignment,
    ''' so only the value set just before a PlaceArticleImageBelow call matters. This field and
    ''' sImageSubPath belong to the whole module, so article builds must run one at a time.
    ''' Otherwise one build can overwrite the other's path between the assignment and the call.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Built once from gsSystemPath when this module's shared fields are initialized, which happens
    ''' no later than the first use of any member here. A later change to gsSystemPath is not picked
    ''' up, so the system path must be set before any article is built. For a system path of C:\App
    ''' the result is C:\App\Help\Images\. Every relative part below is appended straight after that
    ''' trailing backslash, so none of them may begin with one.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Image folder for the fit-garment article being built. Each Sub that uses it assigns it
    ''' first. A Sub that read it without assigning would get whatever folder the previously built
    ''' article left behind.
    ''' </summary>
    Dim sImageSubPath As String

    ''' <summary>
    ''' Passed to every CreateBulletListRowHTML call in this module. Changing it changes every list
    ''' row in these articles at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Short article: one heading, three text rows and one closing image. sBodyText is handed to
    ''' each helper in turn, and nothing in this Sub clears it.
    ''' </summary>
    Friend Sub Measurements(ByRef sBodyText As String)

        ' Measurements has no list, divider or subfolder image, and it neither reads nor sets
        ' sImageSubPath, so its output is the same whichever fit-garment article ran before it.
        ' The H1 is passed first so the heading leads whatever text the caller's sBodyText already
        ' holds.
        Call modHelpHTML.InsertHelpH1("Measurements", sBodyText)
        Call modHelpHTML.InsertHelpRow("To begin the process of creating custom fit patterns, an accurate set of body measurements must first be taken.", sBodyText)
        Call modHelpHTML.InsertHelpRow("Review the guides below for illustrated instructions on how to mark the body and take your measurements.", sBodyText)
        ' The doubled quotes inside a VB literal produce one quote character, so the HTML receives
        ' class="txt-dkbluebold". Each span opened in a string is closed in that same string,
        ' because every string goes to the helper on its own.
        Call modHelpHTML.InsertHelpRow("<span class=""txt-dkbluebold"">DO NOT</span> agonize over the measurements.  The numbers themselves are not important. Concentrate on determining how you want to wear your clothing.", sBodyText)

        ' The same overview image closes the Measurements, Draft Fit Garments and Fit Guides
        ' articles. Renaming the file means updating all three paths.
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        ' The third argument is empty here, unlike most image calls in this module, which pass a
        ' caption.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Short article with the same closing image as Measurements. It points the reader at the
    ''' drafting guides rather than giving steps itself.
    ''' </summary>
    Friend Sub DraftFitGarments(ByRef sBodyText As String)

        ' Like Measurements, this Sub builds its one image path from the shared root sImagePath
        ' only. A stale sImageSubPath left by an earlier fit-garment article therefore has no
        ' effect on it.
        Call modHelpHTML.InsertHelpH1("Draft Fit Garments", sBodyText)
        Call modHelpHTML.InsertHelpRow("After following the instructions and taking your body measurements, follow the guides for drafting and printing your fit garments.", sBodyText)
        Call modHelpHTML.InsertHelpRow("Give us a holler if you need help with the fitting process.", sBodyText)

        ' Same file as in Measurements and Fit Guides.
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        ' For a system path of C:\App the string passed here is
        ' C:\App\Help\Images\IndexHelp\FinallyItFits.png, the same one the other two short
        ' articles build. The empty caption argument matches theirs, so the three closing images
        ' render alike.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")

    End Sub

    ''' <summary>
    ''' Overview of the fit guides. It is text rows and one note, closed by the shared overview
    ''' image.
    ''' </summary>
    Friend Sub FitGuides(ByRef sBodyText As String)

        ' FitGuides opens no bullet list, so its note can sit between plain rows without first
        ' needing an EndBulletListRowHTML call. The content runs three rows, one note, one closing
        ' row and then the image.
        Call modHelpHTML.InsertHelpH1("Fit Guides", sBodyText)
        Call modHelpHTML.InsertHelpRow("The Bluefern <span class=""txt-dkbluebold"">FIT GUIDES</span> provide detailed descriptions and illustrations on the most common fitting problems.  Suggestions for measurement changes, design settings and style options are made for each fitting issue.", sBodyText)
        Call modHelpHTML.InsertHelpRow("No changes should be made to your measurements or settings until you have done your initial fitting garment using the defaults settings.", sBodyText)
        Call modHelpHTML.InsertHelpRow("<span class=""txt-dkredbold"">DO NOT</span> try to guess what changes you might need to make.", sBodyText)
        ' Uses the note helper rather than a plain row, with the bold span kept inside the note
        ' text.
        Call modHelpHTML.InsertHelpNoteHTML("For <span class=""txt-dkbluebold"">ALL</span> fittings, check the bustline, waistline, hipline and pants crotch line to be sure they are level.", sBodyText)
        ' Other articles and tabs are named in plain capitalised text, not by link. Renaming an
        ' article or a tab means finding these strings by hand across the module.
        Call modHelpHTML.InsertHelpRow("Review the article on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)

        ' Same file as in the two articles above.
        sImageName = sImagePath & "IndexHelp\FinallyItFits.png"
        ' This is the Sub's last call and no divider follows it, so the article ends on the image,
        ' as Measurements and DraftFitGarments also do.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")


    End Sub

    ''' <summary>
    ''' Overview article. A lead-in list of conditions comes first, then nine numbered steps. Each
    ''' step is an H4 heading, one bullet list and a divider; the last step has no divider.
    ''' </summary>
    Friend Sub GetFitArticle(ByRef sBodyText As String)

        ' The overview never assigns sImageName or reads sImageSubPath and places no images, so it
        ' does not depend on which article was built before it. Its content runs as intro rows,
        ' the closed lead-in list, a divider, then Step 1 to Step 9, each opened by an H4.
        Call modHelpHTML.InsertHelpH1("Get Fit with PatternMaster", sBodyText)
        Call modHelpHTML.InsertHelpRow("This document will walk you through the process of taking and saving your body measurements and creating your fit garments to test your measurements.", sBodyText)
        ' The tab name inside the span is typed text that has to match the real tab label. Nothing
        ' in this Sub checks it, so a renamed tab leaves this sentence pointing at the old name.
        Call modHelpHTML.InsertHelpRow("If you are upgrading from PatternMaster v6 Or v7, review Upgrading Your Program on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab for details on how to import your charts, defaults, And styles from your previous program.", sBodyText)
        Call modHelpHTML.InsertHelpRow("We strongly recommend that you run the Upgrade Wizard found on the Program Settings screen before adding any New charts Or styles to PatternMaster v8.", sBodyText)

        ' Every CreateBulletListRowHTML here is closed by EndBulletListRowHTML before any heading,
        ' note, divider or image is added. Lists are never nested. A new bullet has to go between
        ' such a pair.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The lead-in list states the conditions for fit support before any step is given. The
        ' last bullet uses the gray bold style while the others use red for emphasis.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You absolutely <span class=""txt-dkredbold"">MUST</span> take measurements from a real person.", sBodyText)
        ' GetArrowColor is called once for every bullet rather than once per list, so each item
        ' receives whatever value it returns at that moment. Every AppendBulletItemHTMLArrow call
        ' in this module passes it the same way as its first argument.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Except for PatternMaster Child's Play, PatternMaster CANNOT draft patterns for generic or standard measurements and we cannot provide fit support for generic or standard measurement charts.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You absolutely <span class=""txt-dkredbold"">MUST</span> make the fit garments as described below.", sBodyText)
        ' Words such as CANNOT are set in capitals inside the plain text and carry no span, so
        ' they get no class of their own. Only the words wrapped in spans are styled by class.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The fitting garments are the baseline we use to help you adjust your measurements and design and fit settings. We CANNOT provide fitting assistance without the fit garments drafted to your body measurements.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkgraybold"">If you are unwilling or unable to take body measurements and make the fit garments, we highly recommend you return the program. It cannot work for you otherwise.</span>", sBodyText)


        ' This End call pairs with the Create call above the first lead-in bullet. The divider
        ' that follows therefore comes after the closed list, not inside it.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Like every divider in this Sub, it is called with the modHTML prefix. The only
        ' unqualified divider calls in the module are the two in PictureYourFitArticle.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Step numbers are literal text. Inserting or removing a step means renumbering every
        ' later heading by hand, up to Step 9.
        Call modHelpHTML.InsertHelpH4("Step 1", sBodyText)

        ' Each step opens its own list and passes the same sColSpan value "3", so changing that
        ' field changes every step list here along with every other list in the module.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Launch PatternMaster from the desktop icon and choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the left side menu of the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a reasonable set of required body measurements and save the measurement chart. While we do recommend that you have someone help you take your measurements, it is possible to take them by yourself.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Watch each measuring movie to help in marking the required body locations and taking each measurement.", sBodyText)
        ' Step 1 ends with a pointer to the TAKING MEASUREMENTS articles. Like the other
        ' references in this Sub, the pointer is text only, so the article title has to match by
        ' hand.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">TAKING MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)


        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Added after the Step 1 list is closed, so it shows as a separate note before the Step 2
        ' divider rather than as a bullet.
        Call modHelpHTML.InsertHelpNoteHTML("Make sure to set the Display Units to Inches or Centimeters on the Settings screen BEFORE saving any measurement charts.", sBodyText)

        ' Counting the dividers in this Sub gives nine: one after the lead-in list and eight more,
        ' each between one step's End call (or its note) and the next step's H4. Step 9 has none
        ' after it.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Step 2 begins the plain run that the later steps repeat: H4, Create, bullets, End,
        ' divider. A new step should copy this run and renumber the H4 text of the steps after it.
        Call modHelpHTML.InsertHelpH4("Step 2", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)


        ' Step 2 starts by returning to HOME because the FIT GARMENTS choice it names is on that
        ' screen's left panel.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving your measurement chart, press <span class=""txt-dkgreenbold"">DONE</span> on the Measurements screen toolbar to return to the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        ' The FIT GARMENTS menu named here is the one the drafting articles later open from the
        ' HOME screen left toolbar. The wording in the two places should stay in step.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left side panel and draft and save the fit garment patterns for your program.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We recommend that you draft the fit garments with our default settings. It is much easier to determine changes to settings and measurements once you have tried on your fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)

        ' Closing Step 2's list here keeps the divider and the Step 3 heading outside it. The same
        ' End-then-divider pair closes each step up to Step 8.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 3", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the fit garment patterns and their guide sheets.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the guide sheets for your fit garments.", sBodyText)
        ' This pointer names the ARTICLES tab, while the drafting pointer in Step 2 names GET FIT.
        ' The printing and drafting articles are therefore looked for under different tabs.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PRINTING PATTERNS</span> on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 4", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark and sew the fit garments, as instructed.", sBodyText)
        ' The PICTURE YOUR FIT and EDITING DIGITAL PHOTOS pointer here is repeated word for word
        ' in Step 6 and in the support article's first list. Renaming either article means editing
        ' all three strings.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">DRAFTING FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 5", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on each fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Evaluate the fit of each fit garments.", sBodyText)
        ' Step 5 ends on its review pointer, keeping the three-part order of doing, checking, then
        ' reading that most steps follow.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">SOLVING FIT ISSUES</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 6", sBodyText)
        ' From Step 6 on, the H4 and Create calls sit on adjacent lines. Only the source layout
        ' changes; they are the same pair of calls the earlier steps make.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The longest step list. It repeats the full front, back and side photo rule that the
        ' support article and each fit-garment article also state, so a change to that rule
        ' touches all of them.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need assistance with fitting your fit garments, send us the summary for the fit garment.", sBodyText)
        ' The summary described here is the Style Summary that the support article has the user
        ' attach by email. A change to what the summary contains should be reflected in both
        ' articles.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The summary will include your body measurements and settings used to draft the fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Include a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo of you in your fit garments.", sBodyText)
        ' This balance-line bullet is word for word the same as one in GetFitSupportArticle, so
        ' the two lists have to be edited together to stay consistent.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Be certain the marked balance lines are visible in the photos.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and <span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">EMAILING SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        ' The GETTING FIT SUPPORT pointer closes the longest step. Its extra clause about opening
        ' saved styles is the only pointer in this Sub that says what the reader will find there.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on opening your saved styles and sending us the summary.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 7", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Step 7 has no review pointer. Its second bullet gives the reason for keeping the
        ' garments.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Keep your fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "They can be measured to aid in determining your preferences for dress length, pant inseam length, sleeve length, and other program settings.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' End and divider sit on adjacent lines here, but they remain two separate calls. The
        ' divider has to come second so that it lands after Step 7's list rather than inside it.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 8", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Step 8 sends the reader to the defaults material that SettingDefaultsArticle builds, and
        ' that article in turn assumes the fit garments are already done, as Steps 1 to 7 require.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Make and save your default settings for each garment type.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles found on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab for details on <span class=""txt-dkbluebold"">SETTING FIT AND DESIGN DEFAULTS</span>.", sBodyText)
        ' The second literal begins with a space. Without it the output would read
        ' SETTINGS</span>tab and the two words would render joined.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the <span class=""txt-dkbluebold"">FIT AND DESIGN SETTINGS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS</span>" & _
                                               " tab for details on each design and fit setting and how it affects styled patterns.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH4("Step 9", sBodyText)
        ' Step 9 opens a list for a single bullet so that it is styled like the other steps, even
        ' though there is only one line to show.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Step 9 has no review pointer and no divider after it, so the article ends on this list.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">Start designing your own custom fit wardrobe!</span>", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

    End Sub

    ''' <summary>
    ''' Support article in two parts, preparing the fit garments and sending the summary. The
    ''' summaries folder image and the send image come at the end, after the note.
    ''' </summary>
    Friend Sub GetFitSupportArticle(ByRef sBodyText As String)

        ' The support article uses two H2 sections, each a single bullet list, then one note and
        ' two images. It builds its image paths from the shared root and never reads
        ' sImageSubPath.
        Call modHelpHTML.InsertHelpH1("Measuring and Fit Support", sBodyText)
        Call modHelpHTML.InsertHelpRow("Bluefern Labs provides free assistance for measuring and fit issues.  To obtain support for measuring and fit issues, please complete the following steps:", sBodyText)

        ' The first H2 follows the intro row with no divider, and the first list opens right after
        ' it.
        Call modHelpHTML.InsertHelpH2("Draft and Test Fit Garments", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The first list holds nine bullets covering measuring, drafting, printing, marking,
        ' fabric, try-on and photos. Its photo bullets have to agree with the photo rules in
        ' GetFitArticle Step 6.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take and save your measurements in your program.", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Draft the patterns for the recommended fit garments for your program and save the Style Summaries for each fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns for the recommended fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the balance lines for the chest, hips, and bicep as shown.", sBodyText)
        ' The whole fabric bullet is wrapped in one gray bold span, the same class the lead-in
        ' list in GetFitArticle uses for its closing warning.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkgraybold"">Use light colored fabric with NO prints or patterns.</span>", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on the fit garments and note any fit issues or questions.", sBodyText)
        ' The second literal starts with two spaces so the sentences stay apart once joined. HTML
        ' rendering collapses them to one visible space.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a front, back, and side view of you in your fit garments as illustrated in the examples below." & _
                                  "  Your head <span class=""txt-dkredbold"">MUST</span> be visible in all three photos.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Be certain the marked balance lines are visible in the photos.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on <span class=""txt-dkbluebold"">PICTURE YOUR FIT</span> and " & _
                                               "<span class=""txt-dkbluebold"">EDITING DIGITAL PHOTOS</span> found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)

        ' The list is closed before the next H2 so that the second section heading falls outside
        ' it. No divider separates the two sections.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHelpHTML.InsertHelpH2("Send Style Summary and Photos", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The bullets follow the order of the screens the user visits: photos on the measurement
        ' chart first, then the style catalog entry, its photos tab and its email button.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After drafting and saving your fit garments, open your measurement chart on the <span class=""txt-dkbluebold"">MEASUREMENTS</span> screen.", sBodyText)
        ' Photos are added twice, first to the measurement chart here and then to the style
        ' summary two bullets later. The two PHOTOS bullets refer to tabs on different screens.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">PHOTOS</span> tab, add your three fit garment photos, and press <span class=""txt-dkgreenbold"">DONE</span>.", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">STYLE CATALOG</span> screen on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Open the style summary for your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">PHOTOS</span> tab and add your three fit garment photos.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Click on the <span class=""txt-dkgreenbold"">EMAIL</span> button on the <span class=""txt-dkbluebold"">STYLE CATALOG</span> toolbar.", sBodyText)
        ' This bullet ends the route that uses the program's EMAIL button. The next two bullets
        ' repeat the attach step for manual mail, so both routes finish with the summary attached.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Include a description of any fitting issues and questions you have and attach the Style Summary and send it to us.", sBodyText)

        ' This bullet and the next describe the manual route for web-based mail. They repeat the
        ' attach step by hand and point to the Summaries folder shown in the image below.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If using a web-based email program such as AOL or Yahoo, launch your email program and draft an email to support@bluefern.example", sBodyText)
        ' The first literal ends with "Your style " including its trailing space, and the second
        ' begins with "summary", so the joined text reads "Your style summary can be found" with
        ' exactly one space.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Attach the Style Summary and the three photos of you in your fit garments and send them to us.  Your style " & _
                                               "summary can be found in the folder where your program resides in the Summaries folder as shown below.", sBodyText)
        ' The response time is set in a red span and the 48-hour figure is plain text. Both are
        ' typed here and are not read from anywhere, so they change only by editing this string.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">We typically respond within one business day.</span>  If you do not hear from us within 48 hours, we likely did not receive your email.", sBodyText)


        ' This closes the second list. The note, both images and the divider between them all
        ' follow after it, outside the list.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Added after the list is closed so it shows as a note outside the bullets.
        Call modHelpHTML.InsertHelpNoteHTML("Please check your spam or junk mail folders for email from bluefern.example.", sBodyText)

        ' These folder names are lower case, while other paths use IndexHelp and Articles. They
        ' reach the same folders only because a default Windows file system ignores case in file
        ' names.
        sImageName = sImagePath & "indexhelp\FoldersSummariesFitGarments.png"
        ' For a system path of C:\App this requests
        ' C:\App\Help\Images\indexhelp\FoldersSummariesFitGarments.png, captioned Style Summaries
        ' Folder, the folder the bullet above points to.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Style Summaries Folder")
        ' This divider separates the two closing images. The send image that follows has no
        ' divider after it, so the article ends on that image.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "indexhelp\SendSummary.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Send Style Summary")

    End Sub

    ''' <summary>
    ''' Article in sections: what is needed, taking the photos, editing them, evaluating the fit,
    ''' dress checks, pants checks and extra resources. Each check is a heading, a list, one example
    ''' image and a divider.
    ''' </summary>
    Friend Sub PictureYourFitArticle(ByRef sBodyText As String)

        ' The H1 string begins with a space, unlike the other H1 titles in this module, and it is
        ' passed to the helper as written. This Sub uses H2 for sections and H3 for each check,
        ' and takes every image from articles\pictureyourfit under the root, so it never reads
        ' sImageSubPath.
        Call modHelpHTML.InsertHelpH1(" Picture Your Fit", sBodyText)
        Call modHelpHTML.InsertHelpH2("Introduction", sBodyText)
        ' The first literal ends with "fit " including its trailing space, and the second begins
        ' with "correctly.", so the joined row reads "garments fit correctly" with exactly one
        ' space.
        Call modHelpHTML.InsertHelpRow("Your best fitting buddy can be your digital camera or smart phone. There is no need to twist and turn while looking in a mirror trying to see if your garments fit " & _
                                       "correctly. With correctly marked fitting garments and digital photos, you can easily see where you need to make adjustments to the fit.", sBodyText)
        ' The same join rule applies here: the first piece ends with "work great with " and the
        ' second starts with "clients", so the words stay separated by one space.
        Call modHelpHTML.InsertHelpRow("This purpose of this article is to demonstrate how to take and edit your own pictures and evaluate the fit right on your computer screen. These techniques also work great with " & _
                                       "clients you are working with from a distance.", sBodyText)

        ' The row ends with a trailing space and no colon, and the four one-item lists below
        ' complete the sentence. That is why their bullet texts start in lower case.
        Call modHelpHTML.InsertHelpRow("For this class, you will need ", sBodyText)

        ' Each needed item is its own one-item list followed by its image, so the images sit
        ' between the bullets instead of after one long list.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The first needed item starts in lower case so that it reads on from "you will need" in
        ' the row above.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "a digital camera or smart phone with a camera", sBodyText)

        ' Closing this one-item list before its image is what lets each image sit between one
        ' needed item and the next.
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\articles\pictureyourfit\editphoto1.jpg. It is the only .jpg file
        ' requested in this module; all the others are .png.
        sImageName = sImagePath & "articles\pictureyourfit\editphoto1.jpg"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Digital Camera or Smart Phone with Camera")
        ' Each of the four needed items ends with a divider, so the items are kept apart from one
        ' another and from the editor row that follows.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "a tripod if you have no one to take the pictures of you in your garments. There are numerous inexpensive tripods for both digital cameras and smart phones. You just need a small one that can sit on a counter top or table.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' The tripod bullet is paired with cameras.png under the caption Tripods for Cameras. The
        ' file name does not match the caption, so search by file name when replacing this image.
        sImageName = sImagePath & "articles\pictureyourfit\cameras.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Tripods for Cameras")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "a camera app for your smart phone that has a self timer for delayed shooting. Search the app store for your device for available apps.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' cameraapp.png goes with the self-timer bullet. The caption's "timer delay" echoes the
        ' bullet's wording.
        sImageName = sImagePath & "articles\pictureyourfit\cameraapp.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Camera app with timer delay")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "a photo and graphics editing program for such as Windows Paint and Windows Photo Gallery or Paintbrush and iPhoto for Mac.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' The editors image is captioned FREE Graphics Editors, and the Additional Resources
        ' heading at the end of this Sub repeats the FREE wording.
        sImageName = sImagePath & "articles\pictureyourfit\editphoto2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "FREE Graphics Editors")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' A plain row and a divider with no image, unlike the needed items above it.
        Call modHelpHTML.InsertHelpRow("If you have not used a photo or graphics editing program before, we recommend that you review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab.", sBodyText)
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Taking the Photos", sBodyText)
        ' The Taking the Photos list opens straight after its H2, with no intro row.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You will need a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view of you in your fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try to keep your head in the photo with your chin up and stand with your normal posture.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you have long hair, tie it up so that the neckline and shoulders are completely visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Its best if you can get someone to take the pictures of you.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If taking pictures of yourself, position the tripod on a counter top or table and set the timer to delay the shutter until you are in position. Take multiple photos of the same pose and choose the best ones to edit.", sBodyText)
        ' Using a mirror is the last photo option in the list, after a helper and a tripod,
        ' matching the "if You MUST" wording of this bullet.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You can also take them using a mirror if You <span class=""txt-dkredbold"">MUST</span>. If using a mirror, try to take pictures without a flash.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' Two images with no divider between them, so the dress views and pant views appear as a
        ' pair.
        sImageName = sImagePath & "articles\pictureyourfit\frontview.png"
        ' frontview.png is shown under the caption Dress Views. The caption does not follow the
        ' file name, so the caption alone will not find this image.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Dress Views")
        sImageName = sImagePath & "articles\pictureyourfit\pantviews.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Pant Views")

        ' Called without the modHTML prefix used everywhere else. VB finds it by searching the
        ' standard modules in scope, so this compiles only while exactly one reachable module
        ' exposes a member with this name. A second one would make the call ambiguous.
        Call InsertHelpImageDivider(sBodyText)

        ' Editing the Photos comes right after the unqualified divider and, like the section
        ' before it, opens its list with no intro row.
        Call modHelpHTML.InsertHelpH2("Editing the Photos", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Once you have your photos, download them to your computer. They will likely be saved in the JPEG or TIFF format.", sBodyText)
        ' The bullets move between the photo editor (rotate, crop, brighten) and the graphics
        ' editor (scale, draw lines). Their order is the order in which the two tools are used.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Open each picture into your photo editor (Windows Photo Gallery or Mac iPhoto) and rotate, crop, and brighten as needed.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "They do not have to be works of art but the cleaner and clearer the better.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Open each picture in your graphics editor (Windows Paint or Mac Paintbrush) and scale as needed.", sBodyText)
        ' Six lines are listed for drawing on the photos. The fit-garment articles have the sewer
        ' mark chest, waist, hip, biceps and bust point on the fabric itself, so this list is the
        ' one to check when changing which lines are drawn.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use the line drawing tool to mark where the shoulders, bust, waist, hip, biceps, and crotch lines should be.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article Editing Digital Photographs found on the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> tab", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\garmentmarkings.png"
        ' garmentmarkings.png closes the editing section under the caption Denote body markings.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Denote body markings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Evaluating the Fit is three rows and a divider with no list or image. The individual
        ' checks follow under their own H2 headings.
        Call modHelpHTML.InsertHelpH2("Evaluating the Fit", sBodyText)
        ' These three rows lead into the dress and pants checks that follow. The last one sends
        ' the reader to the fit guide articles for the alterations themselves.
        Call modHelpHTML.InsertHelpRow("Now you are ready to evaluate the fit of your garments. Following are just a few examples of fitting issues you can identify in your photos. Start by looking at the full length pictures. Use the Zoom tools in your graphics program to magnify specific areas to see detail.", sBodyText)
        Call modHelpHTML.InsertHelpRow("Note where the markings are not parallel to the floor. Also note wrinkles and pulls. They will denote areas where fitting alterations will likely need to be made.", sBodyText)
        Call modHelpHTML.InsertHelpRow("For advice on fitting alterations, review the <span class=""txt-dkbluebold"">FIT GUIDE</span> articles found the the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)

        ' This divider separates the general evaluation advice from the Fitting Dress or Top
        ' section.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Dress or top checks run from the shoulders down, as the first row of this section
        ' advises.
        Call modHelpHTML.InsertHelpH2("Fitting Dress or Top", sBodyText)
        ' Each check from here on runs H3, list, image, divider. The one variant is Bust Points,
        ' whose divider is the unqualified call.
        Call modHelpHTML.InsertHelpH3("Shoulders", sBodyText)
        ' Shoulders is the only check with an intro row before its list, and that row gives the
        ' reason shoulders are checked first.
        Call modHelpHTML.InsertHelpRow("The shoulders are the hanger for your garment so start at the shoulders to evaluate the fit. If the shoulders are drastically incorrect, you may need to alter them first and then make a new fit garment.", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Are the shoulder seams of the fit garment in the correct location?", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is one shoulder lower than another?", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Do the sleeve seams where attached to the bodice drop off the shoulder?", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\articles\pictureyourfit\shoulderwidth.png, shown under Shoulder width
        ' too wide.
        sImageName = sImagePath & "articles\pictureyourfit\shoulderwidth.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Shoulder width too wide")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Center Lengths has no intro row and opens its list directly after the H3.
        Call modHelpHTML.InsertHelpH3("Center Lengths", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Check the length of the center front and back seams above the waistline.", sBodyText)
        ' The two bullets read the same mark in opposite directions: a waistline pulling up means
        ' too short, and bunching or dropping means too long. The image below shows the too-long
        ' case.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the waistline pulls up, the center length is too short.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Bunching of the fabric or a waistline that drops down below the natural waist indicates the center length is too long.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\naturalwaist.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Center back length too long")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' This is the dress Hip Line check. The pants section later has its own Hip Line H3 that
        ' asks a different question.
        Call modHelpHTML.InsertHelpH3("Hip Line", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the marked hipline at the fullest part of the hip circumference?", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the hip line is riding up in front or back, the hip circumference plus ease may be too small.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' hipdepth.png sits under the Hip Line heading with the caption Hip depth too low. The
        ' pants Hip Depth check uses panthipdepth.png, so the two files are not interchangeable.
        sImageName = sImagePath & "articles\pictureyourfit\hipdepth.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Hip depth too low")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Bust Points", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The bust point on the fit garment should be at the fullest part of the bust mound. It may not be where the nipple is located in the bra.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' bustpoint1.png is the only bust point image this Sub requests.
        sImageName = sImagePath & "articles\pictureyourfit\bustpoint1.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Bust Point Location")

        ' Unqualified call like the one after the dress and pant views. The same single-match rule
        ' for module members applies.
        Call InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Torso Darts", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The literal contains en dash characters between bust, waist and hip. They are passed
        ' into sBodyText as characters, not as HTML entities.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The greater the difference bust – waist – hip, more torso darts are needed. Dividing one large dart into two darts will help to distribute the fabric more evenly.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Increasing or decreasing the length of the torso darts will also help smooth the fit.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' torsodarts.png goes with the two dart bullets above it.
        sImageName = sImagePath & "articles\pictureyourfit\torsodarts.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Torso darts too shorts")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Asymmetry", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the body extremely asymmetrical? If so, you may need separate patterns for the right and left sides of the body to improve the fit.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' This file name contains a space, "extreme shoulders.png", and the path is passed to
        ' PlaceArticleImageBelow exactly as written.
        sImageName = sImagePath & "articles\pictureyourfit\extreme shoulders.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Asymmetry")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The waistband row comes before the first pants heading, so it applies to every pants
        ' check below it.
        Call modHelpHTML.InsertHelpH2("Fitting Pants", sBodyText)
        ' One inch is written as 2.5 cm, the 2.54 factor rounded to one decimal as in the ease
        ' lists.
        Call modHelpHTML.InsertHelpRow("The waistband should be at the natural waist, about 1 inch (2.5 cm) above the navel and not pulling up or down. Remember, these are fitting pants, the waistband will not be where you probably like to wear it.", sBodyText)
        ' The pants checks run crotch length, hip depth, hip line and leg style, each closed by
        ' its image and a divider. Hip Line adds a second list and a pair of images.
        Call modHelpHTML.InsertHelpH3("Crotch Length", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The two questions mirror each other, too short and too long, while the image after the
        ' list shows only the too-short case.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the crotch length too short resulting in a wedgie?", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the crotch length too long resulting in bagginess at the front or back crotch line?", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' wedgie.png is the file shown under the Crotch Length too short caption.
        sImageName = sImagePath & "articles\pictureyourfit\wedgie.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Crotch Length too short")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Hip Depth", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the hip depth at the fullest part of the hip circumference?", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the hip depth too low resulting in the jodphur effect?", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' panthipdepth.png is separate from the dress hipdepth.png used above, so each section
        ' keeps its own image.
        sImageName = sImagePath & "articles\pictureyourfit\panthipdepth.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Hip Depth too low")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Hip Line", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Are the pants too tight just below the hip level resulting in a whisker effect?", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' The caption "whisker effect" is in lower case, unlike most captions here, and is passed
        ' as written.
        sImageName = sImagePath & "articles\pictureyourfit\whiskers.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "whisker effect")
        ' This divider sits between the whiskers image and the level-hipline list, even though
        ' both belong to the Hip Line heading.
        Call modHTML.InsertHelpImageDivider(sBodyText)


        ' No heading before this list, so it reads as part of the Hip Line section begun above.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Is the hip line level?", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        ' Two images share the caption "Hipline not level" with no divider between them, so they
        ' appear as a pair.
        sImageName = sImagePath & "articles\pictureyourfit\hiplinedrop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")
        sImageName = sImagePath & "articles\pictureyourfit\hipline.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Hipline not level")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH3("Pant Leg Style", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The leg style will determine how much fabric is below the crotch line. A tapered leg can add more fullness. A slim cut can reduce too much fullness in the leg.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "articles\pictureyourfit\legstyle.png"
        ' legstyle.png shows both leg styles under one caption, matching the single bullet that
        ' names both.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Slim Leg and Tapered Leg")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Additional Resources is the last H2. It holds an H3 and one row, with no image or
        ' divider after them.
        Call modHelpHTML.InsertHelpH2("Additional Resources", sBodyText)
        Call modHelpHTML.InsertHelpH3("FREE Image and Photo Editors", sBodyText)
        ' The Sub ends on this row, so sBodyText is left ending on text rather than on an image or
        ' divider.
        Call modHelpHTML.InsertHelpRow("One caveat with freeware programs. They often try to install additional programs such as search bars and other web utilities. Just be sure to watch the install carefully and decline to install anything you do not want.", sBodyText)

    End Sub

    ''' <summary>
    ''' Short article: steps written as bullets, a reminder row about the head and one image from
    ''' the ChartsHelp folder.
    ''' </summary>
    Friend Sub FitGarmentPhotosArticle(ByRef sBodyText As String)

        ' This short article takes its only image from the ChartsHelp folder under the shared root
        ' and never touches sImageSubPath.
        Call modHelpHTML.InsertHelpH1("Fit Garment Photos", sBodyText)
        Call modHelpHTML.InsertHelpRow("Fit garment photos are an essential part of analyzing the fit of your fit garments.", sBodyText)

        ' One list of six bullets holds every step. No heading or divider splits them.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' "First", "Second" and "Third" are part of the text. Reordering these bullets means
        ' rewording them too.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "First, take a reasonable set of body measurements.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Second, draft and sew your fit garments.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Third, take a front, side, and back view of you in your fit garments.", sBodyText)
        ' From the fourth bullet on, the steps carry no ordinal word, so only the first three name
        ' their position.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Click on <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen and click on the <span class=""txt-dkbluebold"">PHOTOS</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Open and save each of the photos with your measurment chart.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Send the Style Summary to <span class=""txt-dkbluebold"">support@bluefern.example</span> for assistance with fitting your fit garments.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Kept as a separate row after the list so the head rule stands out from the steps.
        Call modHelpHTML.InsertHelpRow("<span class=""txt-dkbluebold"">Please be certain to include your head in the photos.</span>", sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\ChartsHelp\ChartPhotos.png, the only ChartsHelp image in the module.
        sImageName = sImagePath & "ChartsHelp\ChartPhotos.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments Photos")

    End Sub

    ''' <summary>
    ''' Full fitting dress article. Its sections run measurements, drafting, ease, darts, save and
    ''' print, sewing, support. The top, shirt, pants, leotard and bra articles follow the same
    ''' order with items dropped or changed.
    ''' </summary>
    Friend Sub FittingDressArticle(ByRef sBodyText As String)

        ' Fixed to the PMB folder; this article does not read ProgramFlag. The assignment must
        ' come before the first image below, since the field otherwise still holds the folder of
        ' whichever article ran last.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMB\"

        ' The H1 comes after sImageSubPath is set, so the first subfolder image, FitGarments.png,
        ' already resolves inside the PMB folder.
        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Dress", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test your body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' For a system path of C:\App, sImageSubPath is
        ' C:\App\Help\Images\Articles\DraftFitGarments\PMB\, so this name resolves to
        ' C:\App\Help\Images\Articles\DraftFitGarments\PMB\FitGarments.png.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Enter Measurements opens the first of the dress article's lists. Every section after it
        ' keeps the same pattern of a list, its image and a divider.
        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take the required body measurements.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)
        ' The dart point values asked for here are the ones entered later on the DART SETTINGS
        ' tab. The two bullets must stay in step if either is reworded.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab, take and enter the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PMBMeasures.png comes from articles\Measurements under the root, not from sImageSubPath.
        ' FittingPantsArticle picks the same file for any flag other than 3.
        sImageName = sImagePath & "articles\Measurements\PMBMeasures.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        ' A divider sits between the two measurement images here, so the measures image and the
        ' dart point image appear apart rather than as a pair.
        Call modHTML.InsertHelpImageDivider(sBodyText)
        ' DressDartPtSettings.png comes from the PMB folder. FittingTopArticle builds the same
        ' file name from its own subfolder, which is PMK when the flag is 5.
        sImageName = sImageSubPath & "DressDartPtSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Dart Point Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Draft Fit Garments is split into five short lists: interface, style options, the ease
        ' lead-in, the ease values and dart settings. Each list except the ease lead-in is closed
        ' and followed by its image and a divider.
        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Every drafting article starts by switching to the Classic interface. The defaults
        ' article also states that the Defaults screen is reached only from there.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' InterfaceClassic.png comes from the shared draftfitgarments folder rather than the PMB
        ' subfolder. Every drafting article and the defaults article request this same file.
        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)


        ' This list opens straight after the divider with no heading, so it continues the Draft
        ' Fit Garments section.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Dress on the Fit Garments screen.", sBodyText)
        ' The dress sets a shoulder back dart and two front and back waist darts. The top article
        ' asks only for an optional side bust dart, so these two bullets are specific to the
        ' dress.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Set Back Darts to Shoulder dart.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Set the number of Front and Back Waist Darts to 2.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' DressStyle.png is this article's style image. The top, pants, leotard and bra articles
        ' use their own style file names from their own folders.
        sImageName = sImageSubPath & "DressStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The lead-in sentence ends in a colon, and its values come in the separate list that
        ' follows.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' The lead-in sentence is closed as its own one-item list before the values list opens, so
        ' the two appear as separate list rows.
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The centimetre figures are the inch values times 2.54, rounded to one decimal: 2.5 ×
        ' 2.54 = 6.35 → 6.4, and 0.75 × 2.54 = 1.905 → 1.9. Both units are typed text, not read
        ' from the program's settings. A change to the real defaults has to be copied here by
        ' hand, in both units.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "chest ease - 2.5 (6.4 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' EaseSettings.png is built from sImageSubPath, so each folder holds its own file of that
        ' name and the folder set at the top decides which one is shown.
        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The last step before saving. FittingTopArticle puts the same values on the SETTINGS tab,
        ' and only when a side bust dart is chosen.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">DART SETTINGS</span> tab, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' DressDartSettings.png is the dress's dart image. The top article requests
        ' DartSettings.png with no Dress prefix.
        sImageName = sImageSubPath & "DressDartSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Dart Settings")

        ' The divider and H2 on adjacent lines close the drafting section before the save section
        ' starts.
        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)


        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' The save toolbar and print choice images come from one shared folder and are used by
        ' every fit-garment article. Only the print screen image differs between articles.
        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        ' For a system path of C:\App this is
        ' C:\App\Help\Images\articles\draftfitgarments\SaveToolbar.png, the same file the other
        ' fit-garment articles request.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The print screen path names the PMB folder in the literal. It agrees with sImageSubPath
        ' here only because this Sub also fixes that folder.
        sImageName = sImagePath & "articles\draftfitgarments\PMB\PrintScreenDress.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The dress asks for woven fabric only. The top, leotard, bra and knit pants articles also
        ' allow a stable knit.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)

        ' NO PRINTS OR PATTERNS is a bullet of its own in the dress, top, shirt, knit pants,
        ' leotard and bra lists. The children's top and both other pants articles attach it to the
        ' fabric bullet instead.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Marking comes before the alteration and seam bullets, in the same order as the images
        ' below: markings, seams, then sleeves and zipper.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "DressMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Dress")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The do-not-alter bullet opens the seam list, ahead of the seam allowance bullet.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "DressSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "DressSew.png"
        ' DressSew.png is the image for the zipper and sleeve bullets, and its caption names both.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The support list starts with trying the garment on, then the too-tight check, then the
        ' photo rules, so a reader stops early if the garment cannot close.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        ' The too-tight advice appears twice, as a note at the top and here in the support list.
        ' Both copies need changing together.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GETTING FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkbluebold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' The article ends on the photos image with no divider after it.
        sImageName = sImageSubPath & "PhotosDress.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Fitting top article used by more than one program. ProgramFlag picks the image folder and,
    ''' by a separate test, the measurement images. The dart settings step is tied to the optional
    ''' side bust dart.
    ''' </summary>
    Friend Sub FittingTopArticle(ByRef sBodyText As String)
        ' Flag 4 takes the PMV image folder. Every other value, 5 included, takes PMK. The
        ' measurement images further down use a different test on the same flag.
        Select Case udtGlobal.ProgramFlag
            ' With a system path of C:\App, flag 4 sets sImageSubPath to
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMV\.
            Case 4
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"
            ' Any other flag, 3 or 5 for example, sets
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMK\. Both branches end with a
            ' backslash, so the bare file names below append directly.
            Case Else
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMK\"
        End Select

        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Top", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkbluebold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' FitGarments.png resolves inside PMV when the flag is 4 and inside PMK otherwise.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The top's measurement list starts with the review pointer, while the dress list starts
        ' with taking the measurements.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        ' Relies on implicit line continuation after the & operator, not the "& _" form used
        ' elsewhere in this module. The two literals join with the space kept at the start of the
        ' second.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span>" &
                                               " screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)
        ' This bullet asks for the dart point measurements whatever the flag, although the later
        ' dart step applies only if the side bust dart is chosen.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">OPTIONAL DATA</span> tab, take and enter the Dart Point Vertical and Dart Point Horizontal measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Only flag 5 shows the PMKMeasures image plus the dart point image from the folder chosen
        ' above. Any other value, 4 included, shows the PMVMeasures image alone. The dart point
        ' image therefore appears only for flag 5, while the bullet list above asks every reader
        ' for the dart point measurements.
        Select Case udtGlobal.ProgramFlag
            ' Two images are placed with no divider between them, so with flag 5 the measures
            ' image and the dart point image appear as a pair.
            Case 5

                sImageName = sImagePath & "articles\Measurements\PMKMeasures.png"
                Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

                ' With flag 5, sImageSubPath is the PMK folder, so this resolves to
                ' C:\App\Help\Images\Articles\DraftFitGarments\PMK\DressDartPtSettings.png for a
                ' C:\App system path. The file name keeps its Dress prefix.
                sImageName = sImageSubPath & "DressDartPtSettings.png"
                Call PlaceArticleImageBelow(sBodyText, sImageName, "Dart Point Settings")

            ' Tracing the two Select Case blocks together: flag 4 gives the PMV folder and
            ' PMVMeasures, flag 5 gives PMK and PMKMeasures, and flag 3 gives the PMK folder with
            ' PMVMeasures.
            Case Else
                sImageName = sImagePath & "articles\Measurements\PMVMeasures.png"
                Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        End Select

        ' This single divider after End Select serves both branches, so either path leaves the
        ' same layout before Draft Fit Garments.
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)


        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Top on the Fit Garments screen.", sBodyText)
        ' The side bust dart is optional. The dart settings bullet further down applies only when
        ' it is chosen.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select the Side Bust dart, if desired.", sBodyText)


        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' TopStyle.png comes from the chosen folder. The children's top and the shirt use the same
        ' file name from their own folders.
        sImageName = sImageSubPath & "TopStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Same inch-to-centimetre rule: 2 × 2.54 = 5.08 → 5.1, and 1 × 2.54 = 2.54 → 2.5. These
        ' differ from the dress figures. Each article carries its own typed values, so they are
        ' changed one article at a time.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 1 (2.5 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Here the dart point values go on the SETTINGS tab, where the dress article uses a DART
        ' SETTINGS tab.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you selected a side bust dart, enter the Dart Pt Vertical and Dart Pt Horizontal settings as measured above on the <span class=""txt-dkbluebold"">SETTINGS</span> tab. These two settings determine the location of the marked bust point and side bust and waist dart points.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' DartSettings.png from the chosen folder is placed whether or not the reader picks the
        ' side bust dart.
        sImageName = sImageSubPath & "DartSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Dart Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        ' Here only HELP CENTER is bold and "articles" is plain text, while the other save lists
        ' bold HELP CENTER ARTICLES as one phrase.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER</span> articles on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)


        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Names the PMK folder directly instead of using sImageSubPath. The same print screen
        ' image therefore appears whatever folder ProgramFlag selected at the top of this Sub.
        sImageName = sImagePath & "articles\draftfitgarments\PMK\PrintScreenTop.png"
        ' For a system path of C:\App this is always
        ' C:\App\Help\Images\articles\draftfitgarments\PMK\PrintScreenTop.png, even when flag 4
        ' chose PMV above.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Woven fabric or a stable knit are both allowed for the top.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' TopMarkings.png comes from the chosen folder, and its caption names the Fitting Top.
        sImageName = sImageSubPath & "TopMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Top")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        ' The support pointer reads GET FIT SUPPORT, as it also does in the shirt, pants, leotard
        ' and bra articles.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosTop.png closes the article with no divider after it.
        sImageName = sImageSubPath & "PhotosTop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Fitting top for the children's program. It uses standard charts, its own PMC folder and no
    ''' dart step, and does not read ProgramFlag.
    ''' </summary>
    Friend Sub PMCFittingTopArticle(ByRef sBodyText As String)

        ' Fixed to the PMC folder. It must come before the first use of sImageSubPath below.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMC\"

        ' This H1 text is the same as in FittingTopArticle. Only the folder and the steps differ,
        ' so the title alone does not show which of the two was built.
        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Top", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\Articles\DraftFitGarments\PMC\FitGarments.png.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The contact <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        ' The chart key here is the larger of chest and hip. The children's pants article uses the
        ' larger of waist and hip.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter the child's actual measurements or choose a standard measurement chart based on the child's chest or hip measurement (whichever is larger).", sBodyText)
        ' Only this bullet adds that measurements can be changed after testing. The children's
        ' pants bullet stops after the chart name.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter the child's actual height and save the chart under the child's name.  Measurements can be changed after testing the fit garments.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PMCMeasures.png comes from articles\Measurements under the root, the same file
        ' PMCFittingPantsArticle places.
        sImageName = sImagePath & "articles\Measurements\PMCMeasures.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' A divider separates the measures and standard charts images here. The children's pants
        ' article shows the same two images as a pair with no divider.
        sImageName = sImagePath & "articles\Measurements\PMCStandardCharts.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)


        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        ' No style-option bullet follows, because the children's top has the reader choose only
        ' the garment and there is no dart step.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Top on the Fit Garments screen.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Waist ease 0.5 × 2.54 = 1.27 → 1.3. Chest and hip match the fitting top at 2 inches, 5.1
        ' cm.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 0.5 (1.3 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' With no dart settings list, the ease image's divider leads straight into the save
        ' section.
        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The literal names the PMC folder, which agrees with sImageSubPath because this Sub fixes
        ' PMC at the top.
        sImageName = sImagePath & "articles\draftfitgarments\PMC\PrintScreenTop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Fabric limits are a single bullet here, with no woven-only rule.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Top")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Here DO NOT uses the blue class, while the adult top articles use red for the same
        ' bullet.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosTop.png from the PMC folder is the last call, so the article ends on this image.
        sImageName = sImageSubPath & "PhotosTop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")


    End Sub

    ''' <summary>
    ''' Fitting shirt: the top layout with the PMT folder, no dart settings step and the dress ease
    ''' values.
    ''' </summary>
    Friend Sub PMTFittingShirtArticle(ByRef sBodyText As String)
        ' Fixed to the PMT folder with no ProgramFlag test.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"

        ' The shirt follows the top layout but has no dart point bullet in its measurement list
        ' and no dart settings step.
        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Shirt", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\Articles\DraftFitGarments\PMT\FitGarments.png.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span>" &
                                               " screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PMTMeasures.png is also the image FittingPantsArticle and FittingLeotardArticle show for
        ' flag 3.
        sImageName = sImagePath & "articles\Measurements\PMTMeasures.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)


        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Shirt on the Fit Garments screen.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' TopStyle.png comes from the PMT folder, the same file name the top articles use in
        ' theirs.
        sImageName = sImageSubPath & "TopStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Same three figures as the fitting dress: 2.5, 0.75 and 2.5 inches, shown as 6.4, 1.9 and
        ' 6.4 cm.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "chest ease - 2.5 (6.4 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The literal names PMT, which agrees with the folder this Sub fixes at the top.
        sImageName = sImagePath & "articles\draftfitgarments\PMT\PrintScreenTop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The shirt, like the dress, names WOVEN fabric only, with no stable knit option.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric.", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' TopMarkings.png comes from PMT, with the caption changed to name the shirt.
        sImageName = sImageSubPath & "TopMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Shirt")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge, skirt or sleeve hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "TopSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosTop.png from PMT ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosTop.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")


    End Sub

    ''' <summary>
    ''' Fitting pants for more than one program. Flag 3 picks the PMT images and anything else picks
    ''' PMB.
    ''' </summary>
    Friend Sub FittingPantsArticle(ByRef sBodyText As String)
        ' Flag 3 takes the PMT folder and any other value takes PMB. The measurement image below
        ' uses the same test, so folder and measurement image always come from the same pairing.
        Select Case udtGlobal.ProgramFlag
            ' With flag 3 and a system path of C:\App, sImageSubPath becomes
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMT\.
            Case 3
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
            ' Any other value, including 4 and 5, gives
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMB\.
            Case Else
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMB\"
        End Select

        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' FitGarments.png resolves inside PMT for flag 3 and inside PMB otherwise.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        ' The pants list has no dart point bullet, so it ends at saving the measurements.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Same test as the folder choice above: PMTMeasures with flag 3, PMBMeasures otherwise.
        Select Case udtGlobal.ProgramFlag
            Case 3
                sImageName = sImagePath & "articles\Measurements\PMTMeasures.png"
            Case Else
                sImageName = sImagePath & "articles\Measurements\PMBMeasures.png"
        End Select

        ' A single call after End Select places whichever name the branch chose. Every branch
        ' assigns sImageName, so no value from an earlier image can reach this call.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PantsStyle.png comes from the PMT or PMB folder, following the flag test at the top.
        sImageName = sImageSubPath & "PantsStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' The lead-in reads "the default ease shown below" rather than "settings", and like the
        ' tops it is closed as its own list before the values open.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' 0.75 → 1.9 cm, 2.5 → 6.4 cm and 0.5 → 1.3 cm, each inches × 2.54 rounded to one decimal.
        ' Crotch ease takes the place of the chest ease listed for tops.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 0.75 (1.9 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2.5 (6.4 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "crotch ease - 0.5 (1.3 cm)", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Fixed to the PMB folder rather than sImageSubPath, so this image stays the same when
        ' flag 3 selected PMT above.
        sImageName = sImagePath & "articles\draftfitgarments\PMB\PrintScreenPants.png"
        ' For a system path of C:\App this is always
        ' C:\App\Help\Images\articles\draftfitgarments\PMB\PrintScreenPants.png.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Pants balance lines are waist, hip, crotch and knee, not the chest, biceps and bust
        ' lines marked on tops.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        ' Only the pants hem is left without seam allowance here. The top articles also name the
        ' neck edge and sleeve hem.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The pants zipper may go in the front or back seam, where the tops require the back seam.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        ' An attached waistband is required here. The knit pants article asks for elastic in the
        ' waistband instead.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PantsSew.png shows the waistband and zipper bullets, as its caption says.
        sImageName = sImageSubPath & "PantsSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        ' Here DO NOT uses the blue class, while the other support lists in this module use red.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosPants.png from the chosen folder ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosPants.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Children's pants: fixed PMC folder, standard charts, two ease values and only two notes at
    ''' the top.
    ''' </summary>
    Friend Sub PMCFittingPantsArticle(ByRef sBodyText As String)
        ' Fixed to the PMC folder with no ProgramFlag test.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMC\"

        ' Only two notes follow the intro rows. The too-tight advice still appears later as
        ' bullets in the support list.
        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)

        ' Built from sImagePath, not the PMC subfolder set above. This one image is read from the
        ' shared draftfitgarments folder, under a name that carries its own PMC prefix.
        sImageName = sImagePath & "articles\draftfitgarments\PMCFitGarments.png"
        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\articles\draftfitgarments\PMCFitGarments.png, not to a file inside
        ' the PMC subfolder.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The <span class=""txt-dkbluebold"">CHILDREN'S</span> program ships with standard measurement charts to make it easier to sew for children, toddlers, and infants.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        ' The chart key here is the larger of waist and hip. The children's top uses chest and
        ' hip.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter the child's actual measurements or choose a standard measurement chart based on the child's waist or hip measurement (whichever is larger).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter the child's actual height and save the chart under the child's name.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\Measurements\PMCMeasures.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        ' Placed with no divider after the measures image, so the two measurement images appear as
        ' a pair.
        sImageName = sImagePath & "articles\Measurements\PMCStandardCharts.png"
        ' This resolves to the same PMCStandardCharts.png that PMCFittingTopArticle places, under
        ' articles\Measurements below the root.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Standard Measurement Charts")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PantsStyle.png comes from the PMC folder fixed at the top.
        sImageName = sImageSubPath & "PantsStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' 0.5 × 2.54 = 1.27 → 1.3 and 2 × 2.54 = 5.08 → 5.1. Only waist and hip are listed for the
        ' children's pants.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 0.5 (1.3 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The literal names PMC, which agrees with sImageSubPath because this Sub fixes that
        ' folder.
        sImageName = sImagePath & "articles\draftfitgarments\PMC\PrintScreenPants.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight fabric - <span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Shirt")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a waistband.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PantsSew.png from PMC keeps the Waistband and Zipper caption used by the woven pants.
        sImageName = sImageSubPath & "PantsSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Waistband and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Worded for trying the garment on a child. The rest of the support list matches the other
        ' fit-garment articles.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try the fit garment on your child.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosPants.png from PMC ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosPants.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Knit pants article. It fixes the PMK folder and picks its images as for flag 5, so its
    ''' images do not depend on the flag the caller had, and it leaves ProgramFlag as it was.
    ''' </summary>
    Friend Sub FittingKnitPantsArticle(ByRef sBodyText As String)

        ' Fixed to the PMK folder before the flag is set below. The folder does not depend on
        ' the flag.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMK\"

        ' A local copy, not the shared program flag, so udtGlobal.ProgramFlag keeps the edition the
        ' caller had. The assignment must stay above the two Select Case blocks below, which read it.
        Dim iProgramFlag As Integer = 5

        ' The title matches the other two pants articles. The knit version is told apart by its
        ' fixed PMK folder and its elastic waistband bullet.
        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Pants", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' iProgramFlag was set to 5 a few lines up, so this block takes the Case 5 branch and uses
        ' the PMKFitGarments image from the PMK folder fixed above.
        Select Case iProgramFlag
            ' For a system path of C:\App this gives
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMK\PMKFitGarments.png.
            Case 5
                sImageName = sImageSubPath & "PMKFitGarments.png"
            Case Else
                sImageName = sImageSubPath & "PMVFitGarments.png"
        End Select

        ' The image call after End Select uses whatever name the branch left in sImageName.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' The local flag still holds the 5 set above, so the PMKMeasures image is the one placed.
        Select Case iProgramFlag
            Case 5
                sImageName = sImagePath & "articles\Measurements\PMKMeasures.png"
            Case Else
                sImageName = sImagePath & "articles\Measurements\PMVMeasures.png"
        End Select

        ' This places the PMKMeasures image chosen above, followed by a divider before Draft Fit
        ' Garments.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Pants on the Fit Garments screen.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PantsStyle.png comes from the PMK folder fixed at the top.
        sImageName = sImageSubPath & "PantsStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease shown below:", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Only hip and crotch ease are listed here: 2 → 5.1 cm and 0.5 → 1.3 cm by the 2.54
        ' factor.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)
        ' Crotch ease follows hip ease, the same order the woven pants list uses.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "crotch ease - 0.5 (1.3 cm)", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The literal names PMK, which agrees with sImageSubPath because this Sub fixes that
        ' folder.
        sImageName = sImagePath & "articles\draftfitgarments\PMK\PrintScreenPants.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Woven fabric or a stable knit are both allowed for the knit pants.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)
        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The knit pants mark the same four levels as the woven pants, so the marking image names
        ' match as well.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the waist, hip, crotch, and knee level on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Pants")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the pants hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "PantsSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center front or back seam.", sBodyText)
        ' Elastic in the waistband takes the place of the attached waistband required in the woven
        ' pants article.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert elastic into the waistband.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the crotch seam.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' The caption Elastic Waist and Zipper matches the elastic bullet above it.
        sImageName = sImageSubPath & "PantsSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Elastic Waist and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosPants.png from PMK ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosPants.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Leotard: flag 3 uses PMT images, anything else PMV. The sewing list adds elastic at the leg
    ''' openings to the top's sleeve and zipper rules.
    ''' </summary>
    Friend Sub FittingLeotardArticle(ByRef sBodyText As String)
        ' Flag 3 takes the PMT folder and any other value takes PMV. The measurement image below
        ' follows the same test.
        Select Case udtGlobal.ProgramFlag
            ' With flag 3 and a system path of C:\App, sImageSubPath becomes
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMT\.
            Case 3
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMT\"
            ' Any other value, 4 and 5 included, gives
            ' C:\App\Help\Images\Articles\DraftFitGarments\PMV\.
            Case Else
                sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"
        End Select


        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Leotard", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment. The sleeves may feel snug and tight when your arms are raised.  The chest line, hip line and biceps line must be level on the body.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' Matches the folder test above: PMTMeasures with flag 3, PMVMeasures otherwise.
        Select Case udtGlobal.ProgramFlag
            Case 3
                sImageName = sImagePath & "articles\Measurements\PMTMeasures.png"
            Case Else
                sImageName = sImagePath & "articles\Measurements\PMVMeasures.png"
        End Select

        ' One call after End Select places the chosen measures image. Both branches assign
        ' sImageName, so no earlier value can leak in.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Leotard on the Fit Garments screen.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' LeotardStyle.png comes from the PMT or PMV folder, following the flag test at the top.
        sImageName = sImageSubPath & "LeotardStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">SETTINGS</span> tab, use the default ease settings:", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Same three values and conversions as the fitting top: 5.1, 2.5 and 5.1 cm.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "chest ease - 2 (5.1 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "waist ease - 1 (2.5 cm)", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "hip ease - 2 (5.1 cm)", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "EaseSettings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Ease Settings")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' Fixed to the PMV folder rather than sImageSubPath, so flag 3 still shows this print
        ' screen from PMV.
        sImageName = sImagePath & "articles\draftfitgarments\PMV\PrintScreenLeotard.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The leotard allows a stable knit like the top, where the dress and shirt ask for woven
        ' fabric only.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "Fabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Mark the chest, waist, hip, and biceps level and the bust point on the fabric before sewing (as shown below).", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Use a dark marker that will be visible in a photo.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' LeotardMarkings.png comes from the chosen folder, with a caption naming the leotard.
        sImageName = sImageSubPath & "LeotardMarkings.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Balance Lines on Fitting Leotard")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        ' The neck edge and sleeve hem are left without seam allowance. A leotard has no skirt hem
        ' to list.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The patterns DO NOT draft with seam allowances at the neck edge or sleeve hem. Leave as a cut edge.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' LeotardSeams.png keeps the Seams and Hem caption used by the other articles.
        sImageName = sImageSubPath & "LeotardSeams.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Seams and Hem")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> insert a zipper in the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> sew in both sleeves.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Trim and clip the sleeve seams.", sBodyText)
        ' The fourth sewing bullet is specific to the leotard. The image below keeps the sleeves
        ' and zipper caption used by the tops.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Attach elastic to the leg openings.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "LeotardSew.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Sleeves and Zipper")

        Call modHTML.InsertHelpImageDivider(sBodyText)
        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosLeotard.png ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosLeotard.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Bra article: fixed PMV folder and no ease list. A single sewing list holds the fabric,
    ''' alteration and closure rules, followed by one fabric image.
    ''' </summary>
    Friend Sub FittingBrasArticle(ByRef sBodyText As String)

        ' Fixed to the PMV folder. Every subfolder image in this article comes from there.
        sImageSubPath = sImagePath & "Articles\DraftFitGarments\PMV\"

        Call modHelpHTML.InsertHelpH1("Drafting the Fitting Bra", sBodyText)
        Call modHelpHTML.InsertHelpRow("To test the body measurements and obtain support for measuring and fit, You <span class=""txt-dkredbold"">MUST</span> make the fit garment as described in this article.", sBodyText)
        ' The second intro row stops after the close-fitting sentence, without the sleeve and
        ' balance-line sentences the other fit-garment articles carry.
        Call modHelpHTML.InsertHelpRow("The fitting garment should be a close-fitting wearable garment.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> try to guess changes you would need to make to the fit garment until you have tried it on.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("<span class=""txt-dkbluebold"">DO NOT</span> make changes to the default settings unless advised to by Bluefern support.", sBodyText)
        Call modHelpHTML.InsertHelpNoteHTML("if the fit garment is too tight and cannot be closed, STOP sewing and contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>. We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)

        ' For a system path of C:\App this resolves to
        ' C:\App\Help\Images\Articles\DraftFitGarments\PMV\FitGarments.png.
        sImageName = sImageSubPath & "FitGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garments")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Enter Measurements", sBodyText)
        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review articles on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">MEASUREMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Enter and save the required measurements.", sBodyText)
        ' Asks the user to leave the optional bra measurements empty, so the first fit garment is
        ' drafted from the values the program calculates.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We recommend that you allow the program to calculate the initial set of bra measurements. <span class=""txt-dkbluebold"">DO NOT</span> enter the optional bra measurements for the fit garment.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' BraMeasures.png comes from the PMV subfolder, while the other articles take their
        ' measures image from articles\Measurements under the root.
        sImageName = sImageSubPath & "BraMeasures.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Required Measurements")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Draft Fit Garments", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Fitting Bra on the Fit Garments screen.", sBodyText)
        ' Oval is the only cup shape named, and apart from the garment itself it is the one style
        ' choice the bra list asks for.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select Oval for the Bra Cup Shape.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImageSubPath & "BraStyle.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Style Options")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The bra has no ease list and no dart step, so the style image's divider leads straight
        ' into Save and Print.
        Call modHelpHTML.InsertHelpH2("Save and Print the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">SAVE</span> on the Fit Garments toolbar to save the patterns.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "After saving the patterns, choose <span class=""txt-dkbluebold"">PRINT PATTERNS, SUMMARY, AND GUIDE SHEET</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Print the patterns, summary, and guide sheet.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "See the <span class=""txt-dkbluebold"">HELP CENTER ARTICLES</span> on printing.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the style summary and guide sheet that is generated for your fit garment BEFORE cutting and sewing.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\SaveToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Save Style")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\PrintSaveNext.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Patterns, Summary, and Guide Sheet")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        ' The literal names PMV, which agrees with the folder this Sub fixes at the top.
        sImageName = sImagePath & "articles\draftfitgarments\PMV\PrintScreenBra.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Sew the Fit Garment", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Sew your fit garment in a light-colored light weight <span class=""txt-dkbluebold"">WOVEN</span> fabric or <span class=""txt-dkbluebold"">STABLE KNIT</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkbluebold"">NO PRINTS OR PATTERNS</span>.", sBodyText)
        ' The no-alteration rule sits in the fabric list here. The other fit-garment articles give
        ' it a list of its own with a seams image.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> make any alterations to the patterns before sewing them.", sBodyText)
        ' The closure and strap bullets take the place of the zipper and sleeve bullets used by
        ' the other garments.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach a closure at the center back seam.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "You <span class=""txt-dkredbold"">MUST</span> attach the straps.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' BraFabrics.png comes from PMV, where the other articles request Fabrics.png.
        sImageName = sImageSubPath & "BraFabrics.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Fabrics")

        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Fitting Support", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Try on your fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If the fit garment is too tight and cannot be closed, you will need to adjust the circumference measurements and print and sew another fit garment.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "We are not able to judge fit garments that are too tight. You should be able to pinch ease at the chest and hip level.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Review the article on <span class=""txt-dkbluebold"">GET FIT SUPPORT</span> on the <span class=""txt-dkbluebold"">HELP CENTER GET FIT</span> tab.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Take a <span class=""txt-dkbluebold"">FULL FRONT, FULL BACK, AND FULL SIDE</span> view photo.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Your arms <span class=""txt-dkredbold"">MUST</span> be down at the side.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The head <span class=""txt-dkredbold"">MUST</span> be visible.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "<span class=""txt-dkredbold"">DO NOT</span> send close up views.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "If you need fitting assistance, contact <span class=""txt-dkgreenbold"">support@bluefern.example</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' PhotosBra.png ends the article with no divider after it.
        sImageName = sImageSubPath & "PhotosBra.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit Garment Photos")

    End Sub

    ''' <summary>
    ''' Defaults article: explanation rows, three notes, then the steps on the Defaults screen.
    ''' GetFitArticle sends the reader here in Step 8, after the fit garments are done.
    ''' </summary>
    Friend Sub SettingDefaultsArticle(ByRef sBodyText As String)

        ' The defaults article opens with three rows and three notes before any list or image,
        ' then one H2 section of five lists, each followed by its image. It builds paths from the
        ' shared root only and never reads sImageSubPath.
        Call modHelpHTML.InsertHelpH1("Fit and Design Defaults", sBodyText)

        ' The first piece ends with "many of " including its trailing space, so the joined row
        ' reads "many of the settings".
        Call modHelpHTML.InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of " & _
                                       "the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)

        ' Defaults are kept per measurement chart and per garment type. This rule is stated here
        ' and again in the save bullets below, and both wordings should agree.
        Call modHelpHTML.InsertHelpRow("Once saved, these defaults settings will be recalled and used to make the " & _
                                       "initial settings for each of the garment types.  Default settings must be saved for each measurement chart while it is loaded and for each garment type.", sBodyText)

        ' The first piece ends with "each setting ", so the joined text reads "each setting
        ' affects" with one space.
        Call modHelpHTML.InsertHelpRow("We highly recommend that you review each setting on the <span class=""txt-dkbluebold"">HELP CENTER STYLE SETTINGS TAB</span> to better understand how each setting " & _
                                       "affects drafting the patterns.  The Defaults Summaries can be viewed on each garment style screen by clicking on the corresponding tab.", sBodyText)

        ' Five literals are joined with & _. Each piece either ends with a space or is followed by
        ' one that starts with a space, so no two words run together in the note.
        Call modHelpHTML.InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When " & _
                                            "you launch the program for the first time, the patterns will be drafted to factory " & _
                                            "settings.  Factory settings <span class=""txt-dkgraybold"">ARE NOT</span> our recommendations for your " & _
                                            "personal settings.  They are simply a place for the program to start.  Your fitting garments " & _
                                            "and personal preferences will determine your default fit settings.", sBodyText)


        ' The doubled quotes around the checkbox label produce visible quote marks in the note.
        Call modHelpHTML.InsertHelpNoteHTML("If you make desired settings on any garment style screen " & _
                                            "and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar." & _
                                            "  If ""Always set current settings " & _
                                            "as defaults on Defaults screen"" is checked on the System Settings screen, the program will fill in the default " & _
                                            "settings on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)

        ' Matches the Classic interface bullet that opens each drafting article and the one below.
        Call modHelpHTML.InsertHelpNoteHTML("The Defaults screen can only be accessed from the Classic Interface.", sBodyText)


        ' helpstylesettingstab.png is requested under the lower-case indexhelp folder, the same
        ' spelling the support article uses.
        sImageName = sImagePath & "indexhelp\helpstylesettingstab.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Help Center Style Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHelpHTML.InsertHelpH2("Fit and Design Defaults Screen", sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' This Classic interface bullet matches the note just above and the opening drafting
        ' bullet in each fit-garment article.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "On the <span class=""txt-dkbluebold"">HOME</span> screen top toolbar set the interface style to <span class=""txt-dkbluebold"">CLASSIC</span>.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\draftfitgarments\InterfaceClassic.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Classic Interface Mode")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The chart has to be loaded before the Defaults screen is opened, because the defaults
        ' saved there apply to the loaded chart.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "To set Fit and Design Defaults for a measurement chart, first load the measurement chart on the MEASUREMENTS screen and press <span class=""txt-dkbluebold"">DONE</span>.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">FIT GARMENTS</span> on the <span class=""txt-dkbluebold"">HOME</span> screen left toolbar.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Choose <span class=""txt-dkbluebold"">DEFAULTS</span> on the <span class=""txt-dkbluebold"">FIT GARMENTS</span> toolbar.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' GarmentsToolbar.png comes from the shared draftfitgarments folder and shows the DEFAULTS
        ' button named in the bullet above.
        sImageName = sImagePath & "articles\draftfitgarments\GarmentsToolbar.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Defaults on the Toolbar")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "To set defaults, choose the desired tab at the top of the Defaults Settings screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Make any desired changes to the available default settings.", sBodyText)
        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' From here the folder is spelled Articles\DraftFitGarments with capitals, while the
        ' earlier image in this Sub uses articles\draftfitgarments. Both strings name the same
        ' folder under the root.
        sImageName = sImagePath & "Articles\DraftFitGarments\Defaults.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Fit and Design Default Settings")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "As you select a setting, a description of that setting will appear on the Settings Description tab on the right side of the screen.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "To view the summary, click on the Defaults Summary Tab on the right side of the Defaults screen.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' DefaultsHelp.png goes with the two bullets about the description and summary tabs on the
        ' right side of the screen.
        sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsHelp.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Default Settings Help and Summary")
        Call modHTML.InsertHelpImageDivider(sBodyText)

        Call modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)

        ' The save bullets follow the order of the screen: pick the garment types, pick chart-only
        ' or all future charts, then press SAVE.
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Once you have made any desired changes to the settings, select the garment types to which to apply the settings.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Select to save the settings for the currently loaded measurement chart only or to save for all future measurement charts.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "Press the SAVE button to SAVE the default settings as indicated.", sBodyText)
        Call modHTML.AppendBulletItemHTMLArrow(modHTML.GetArrowColor(), "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)

        Call modHTML.EndBulletListRowHTML(sBodyText)

        ' DefaultsGarments.png shows the garment-type and chart-scope choices that the save
        ' bullets describe.
        sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsGarments.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Defaults Garments Options")
        Call modHTML.InsertHelpImageDivider(sBodyText)
        ' Placed after the divider and before the two overlay images, so it introduces both of
        ' them.
        Call modHelpHTML.InsertHelpNoteHTML("Settings made on the <span class=""txt-dkbluebold"">DEFAULTS</span> screen <span class=""txt-dkbluebold"">OVERLAY TAB</span> will be used to display the Fit Garment Overlay when Show Overlay is chosen.", sBodyText)

        ' DefaultsOverlay.png and ClassicToolbarOverlay.png follow each other with no divider
        ' between them, so the overlay settings and the toolbar button appear as a pair.
        sImageName = sImagePath & "Articles\DraftFitGarments\DefaultsOverlay.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Overlay Defaults")
        sImageName = sImagePath & "Articles\DraftFitGarments\ClassicToolbarOverlay.png"
        ' The last image has an empty third argument and no divider after it, so the article ends
        ' on this image.
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
    End Sub


End Module
