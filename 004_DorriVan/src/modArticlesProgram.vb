''' <summary>
''' Builds the HTML text of several help articles (upgrading, emailing support, moving the program,
''' error messages and an FAQ) by handing one caller-owned string ByRef to a fixed sequence of
''' formatting helpers. Each Friend Sub emits a heading, then rows, notes, lists and images in the
''' order they should appear, so reordering calls reorders the article. Lists follow a strict
''' sequence: open a list row, add items, close it. Every image goes through the module-level
''' sImageName field, which is assigned right before each placement call. Only the FAQ article
''' branches: it reads udtGlobal.ProgramFlag to include or drop some questions, while the other
''' articles have no conditional content.
''' </summary>
Module modArticlesProgram

    ''' <summary>
    ''' Scratch holder for the full path of the image about to be placed. Every sub assigns it
    ''' immediately before the matching PlaceArticleImageBelow call and reads it only there, so it
    ''' carries no meaning between calls. After an article is built, it still holds that article's
    ''' last image path.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Computed once, when the module's shared fields are initialized, from whatever gsSystemPath
    ''' holds at that moment. Because it is ReadOnly, it does not follow later changes to
    ''' gsSystemPath. The trailing backslash lets a file name be appended directly: a system path of
    ''' C:\App plus errormsg.png gives C:\App\Help\Images\IndexHelp\errormsg.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\IndexHelp\"
    ''' <summary>
    ''' Column span passed as text to every list-row creator in this module, so all lists in all
    ''' articles share one width setting, and changing it here changes every list at once. It is a
    ''' string rather than a number and is passed through unchanged.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Produces the upgrade article: an H1, explanatory rows and a note, one arrow bullet list of
    ''' the procedure, then four screenshots. The caller's string is handed ByRef to every helper,
    ''' so the article builds up in that string in call order, after whatever it already held.
    ''' </summary>
    Friend Sub UpgradingArticle(ByRef sBodyText As String)

        ' Local image folder, rebuilt from gsSystemPath on every call, whereas the other subs use
        ' the sImagePath field fixed at initialization. The two give the same text only while
        ' gsSystemPath has not changed since the module was initialized.
        Dim sImageFolder As String = gsSystemPath & "\Help\Images\IndexHelp\"

        InsertHelpH1("Upgrade Wizard", sBodyText)
        InsertHelpRow("The PatternMaster Upgrade Wizard converts data from PatternMaster v6 And v7 To PatternMaster v8.", sBodyText)

        InsertHelpRow("We highly recommend you complete the steps In the order listed below To ensure that your data Is upgraded correctly.", sBodyText)
        InsertHelpRow("all the data For your PatternMaster v6 Or v7 program Is contained In the file PM(v)CHARTS.SDF (PMBCharts.sdf - Boutique, PMCCharts.sdf - Child's Play, PMKCharts.sdf - Knits, PMTCharts.sdf - Tailor Made, PMVCharts.sdf - Curves).  It is a database that stores all saved measurement charts, your default settings, and any saved styles.", sBodyText)

        InsertHelpRow("You will need to know the location of the database file and any patterns, charts, and summaries that you wish to import into PatternMaster v8.", sBodyText)
        InsertHelpNoteHTML("Data from PatternMaster v3, v4, and v5 CANNOT be imported into PatternMaster v8.  You can open save LAS pattern files in the PatternMaster v8 Pattern Editor and Yardage Calculator.", sBodyText)
        ' Opens the bullet list that the following ten arrow items fill. EndBulletListRowHTML must
        ' come after the last item; leaving it out or moving it would leave the list unclosed or
        ' pull later rows into it.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for each item rather than cached, so each bullet gets
        ' whatever value it returns at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor, "Download and install the final PatternMaster v6 or v7 update.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Back up the PatternMaster v6 or v7 Databases, Charts, Patterns, and Summaries folders as instructed in the PatternMaster Help.", sBodyText)
        ' Doubled quotes inside the VB literal become single quote characters, so the output
        ' carries class="txt-dkbluebold" on the span. The helper receives ready-made markup, not
        ' plain text.
        AppendBulletItemHTMLArrow(GetArrowColor, "Run the PatternMaster v8 Upgrade Wizard <span class=""txt-dkbluebold"">BEFORE</span> adding new styles to PatternMaster v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""txt-dkbluebold"">SETTINGS</span> on the PatternMaster v8 <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on the <span class=""txt-dkbluebold"">UPGRADE WIZARD</span> tab and then click on Launch Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Be certain PatternMaster v8 is closed prior to running the PatternMaster Upgrade Wizard.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If the location of your PatternMaster v6 or v7 files is somewhere other than the path showing in the Upgrade Wizard text box, browse to select the location of the PatternMaster v6 or v7 files where ever you have saved them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">UPGRADE</span> button.  Depending upon the amount of data, this process may take several minutes.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After running the Upgrade Wizard, launch PatternMaster v8 and review clients, measurement charts, defaults, and styles <span class=""txt-dkbluebold"">BEFORE</span> adding new items to PatternMaster v8.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Contact Technical Support if there are any issues with upgrading your data and patterns prior to adding new styles in PatternMaster v8.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Only this image sits in a subfolder of the image folder, so its relative part starts
        ' with homescreens\ before the file name.
        sImageName = sImageFolder & "homescreens\homescreensettings.png"
        ' The images are placed only after the list is closed, and each path must be stored in
        ' sImageName before the call that reads it. The four images appear in the order given,
        ' each with its own text argument.
        PlaceArticleImageBelow(sBodyText, sImageName, "Settings on Home Screen")

        sImageName = sImageFolder & "UpgradeWizard1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Launch Upgrade Wizard on Settings")

        sImageName = sImageFolder & "UpgradeWizard2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Browse to Files Location")

        sImageName = sImageFolder & "UpgradeWizard3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Upgrade Wizard")


    End Sub
    ''' <summary>
    ''' Produces the manual email-support article: an H1, rows quoting a sample server error, two
    ''' notes, then five sections, each with one H2 and one numbered list of steps. Four folder
    ''' screenshots follow, which the steps refer to as "shown below".
    ''' </summary>
    Friend Sub EmailArticle(ByRef sBodyText As String)

        InsertHelpH1("Sending Email to BrivoMex", sBodyText)

        InsertHelpRow("If you use a web based email program such as Gmail, Hotmail, or Yahoo or you see an error message similar to the one below, you will need to send email to BrivoMex Tech support manually.", sBodyText)
        ' The error text is a quoted sample. Only the word ERROR is wrapped in the red span; the
        ' rest is plain row text.
        InsertHelpRow("<span class=""txt-dkredbold"">ERROR</span>:  Service not available, closing transmission channel. The server response was 4.71.1...", sBodyText)

        InsertHelpNoteHTML("Be sure to include your <span class=""txt-dkbluebold"">FIRST AND LAST NAME</span> so we can look up your records.", sBodyText)
        InsertHelpNoteHTML("If you use another web based email, you will need to contact them for details on how to attach and send files.", sBodyText)

        ' Each section repeats the same sequence: H2, CreateNumberedListRowHTML, step items,
        ' EndNumberedListRowHTML, then a divider. When adding or removing a section, keep its open
        ' and close calls paired.
        InsertHelpH2("GMAIL", sBodyText)
        ' Every numbered list in this sub is opened with True and the shared sColSpan, so all five
        ' sections are formatted alike.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Gmail account at http://www.gmail.com.", sBodyText)
        AppendNumberedListItemHTML("In Gmail, click the Compose button.", sBodyText)
        AppendNumberedListItemHTML("To attach a summary, a measurement chart or a .LAS file, click the Paperclip Icon at the bottom of the compose window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the PatternMaster folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        ' The address is wrapped in a green span. It is displayed text only; no link is built for
        ' it here.
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The divider separates this section from the next. The final section has no divider, so
        ' the folder images follow it directly.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("HOTMAIL", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Hotmail account at http://www.hotmail.com.", sBodyText)
        AppendNumberedListItemHTML("Click the New Message link.", sBodyText)
        AppendNumberedListItemHTML("Click the Attach and then the File link.", sBodyText)
        AppendNumberedListItemHTML("Click the Browse button and browse to the location of the PatternMaster folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Ok and then Attach Another if you want to do more than one attachment.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("OUTLOOK", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Microsoft Outlook.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new e-mail by clicking on the New icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Insert file icon that looks like a small paper clip, or click on Insert at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the PatternMaster folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Once you've located the file, double-click to attach it.", sBodyText)
        AppendNumberedListItemHTML("If successfully attached, you should see an icon of the file in the body of your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("YAHOO", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Log into your Yahoo account at http://www.yahoo.com.", sBodyText)
        AppendNumberedListItemHTML("Click Compose in the top left-hand corner.", sBodyText)
        AppendNumberedListItemHTML("Either drag and drop the files you're sending into the message body or click the Paper clip Icon at the bottom of the screen.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the PatternMaster folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("Click Open.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file names in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("THUNDERBIRD", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("Open Mozilla Thunderbird.", sBodyText)
        AppendNumberedListItemHTML("Reply to an existing e-mail, or compose a new one by clicking on the Write icon in the top left portion of the window.", sBodyText)
        AppendNumberedListItemHTML("In the e-mail, click on the Attach icon; it looks like a large paper clip and is located at the top of the window.", sBodyText)
        AppendNumberedListItemHTML("Browse to the location of the PatternMaster folders shown below and select the desired files.", sBodyText)
        AppendNumberedListItemHTML("If attached successfully, you should see a link and usually an icon with the file name(s) in your message.", sBodyText)
        AppendNumberedListItemHTML("Address the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        AppendNumberedListItemHTML("Include your first AND Last name and a contact email address and a brief message.", sBodyText)
        AppendNumberedListItemHTML("Once you are ready to send the message, click the Send button.", sBodyText)
        ' Closing this list is the last list call in the sub, and the screenshots that the steps
        ' describe as "shown below" come straight after it.
        EndNumberedListRowHTML(sBodyText)

        ' These images use the module-level sImagePath, so they resolve against gsSystemPath as it
        ' was when the module's fields were initialized, not as it is now.
        sImageName = sImagePath & "folderssummaries.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Summaries Folder")

        sImageName = sImagePath & "folderscharts.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Measurement Charts Folder")

        sImageName = sImagePath & "folderspatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns Folder")

        sImageName = sImagePath & "foldersdatabases.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Databases Folder")

    End Sub
    ''' <summary>
    ''' Produces the reinstall-or-move article: an H1, a top-level arrow list whose last item ends
    ''' with a colon, an indented list that completes that sentence, the web page row, a
    ''' backup-location note, and one screenshot.
    ''' </summary>
    Friend Sub MoveProgramArticle(ByRef sBodyText As String)
        InsertHelpH1("Reinstalling or Moving to a New Computer", sBodyText)
        ' The first list holds only three items. The third ends with a colon, and the indented
        ' list opened after this one supplies the rest of that sentence.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To reinstall your program or move your program to a new computer, launch your web browser.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Copy the link below to go to our website.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Follow the instructions on the web page to:", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' A second list is opened for the indented items because they use
        ' AppendBulletItemHTMLArrowIndented. It must follow the first list's close directly so
        ' that its items read as the continuation of the colon-ended bullet.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "download and install the setup file for your program", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "retrieve your product key", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "deactivate your software on your old computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "activate the software on your new computer", sBodyText)
        AppendBulletItemHTMLArrowIndented(GetArrowColor, "retrieve and restore your data", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The link row comes after both lists because an earlier bullet tells the reader to copy
        ' "the link below". It is styled text inside a span, not an anchor.
        InsertHelpRow("<span class=""txt-dkgreenbold"">https://www.brivomex.example/installs/movepm8.htm</span>", sBodyText)
        ' The note ends mid-sentence with "found at", and the next row supplies the folder. Keep
        ' the two calls adjacent or the sentence splits around other content.
        InsertHelpNoteHTML("Your data is automatically backed up each time you exit the program. The back up folders and files can be found at", sBodyText)
        InsertHelpRow("<span class=""txt-dkbluebold"">DOCUMENTS\BrivomexSoftware\PatternMaster</span>.", sBodyText)

        sImageName = sImagePath & "MovePM8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Moving Programs")

    End Sub
    ''' <summary>
    ''' Produces the error-messages article. Intro rows and two notes come first; then, each
    ''' preceded by a divider, come three parts: sending a ticket when connected, sending the error
    ''' file by hand without a connection, and a list of sample error messages. Each part ends with
    ''' its own screenshots.
    ''' </summary>
    Friend Sub ErrorsArticle(ByRef sBodyText As String)

        InsertHelpH1("Error Messages", sBodyText)
        InsertHelpRow("While we know error messages can be very frustrating, they are helpful to us in solving technical issues with our software.  If you receive an error similar to the ones listed below, follow these steps to help us solve the problem for you.", sBodyText)
        InsertHelpRow("To obtain technical support for program issues or error messages, you can create and email a support ticket directly from the program.  By creating a support ticket, you can send us necessary information including error messages, measurements, and style summaries that will help us to help you quickly.", sBodyText)

        InsertHelpNoteHTML(" We typically respond to email within 24 hours.  <span class=""txt-dkbluebold"">If you do not hear from us after 48 hours</span>, it is likely that we did not receive your email.  Either resend the email or contact us via telephone during our telephone support hours.", sBodyText)
        InsertHelpNoteHTML("<span class=""txt-dkredbold"">DO NOT UNINSTALL YOUR PROGRAM UNTIL YOU HAVE CONTACTED US.</span>", sBodyText)

        InsertHelpImageDivider(sBodyText)
        InsertHelpH2("Sending a Support Ticket", sBodyText)
        ' H3 subheadings split this H2 section into the connected and unconnected cases. The
        ' second H3 comes after the divider that follows the first case's images.
        InsertHelpH3("Internet Connection", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on <span class=""txt-dkbluebold"">HELP</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "If your computer Is connected to the internet, choose <span class=""txt-dkbluebold"">SUPPORT TICKET</span> On the <span class=""txt-dkbluebold"">HELP CENTER</span> toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make sure your name, telephone, And email address are correct.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter a detailed description Of the support issue.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The program will automatically attach a file called Error.txt To an email message And send it directly To us.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Two screenshots follow this list, in the order the steps describe: the Help screen entry
        ' point first, then the ticket form.
        sImageName = sImagePath & "SupportTicketHelp.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Access Support Ticket On Help Screen")

        sImageName = sImagePath & "SupportTicket.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Support Ticket")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("NO Internet Connection", sBodyText)
        ' This lead-in row states when the manual route applies and precedes its list. The
        ' connected case above has no such row.
        InsertHelpRow("If you Do Not have an internet connection Or receive an Error message When trying To send the email, follow the steps below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To find the Error.txt file, choose <span class=""txt-dkbluebold"">FOLDER</span> on the <span class=""txt-dkbluebold"">HOME</span> screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Scroll down until you see a file called <span class=""txt-dkbluebold"">ERROR.TXT</span>.  You may not see the .TXT if your file extensions are hidden.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Launch your email program And create an email in your email program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Either attach the error.txt file Or open the file And copy And paste the contents into the body of the email.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Send the email to <span class=""txt-dkgreenbold"">support@brivomex.example</span>", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The note repeats the address without span markup, unlike the list item above it, so it
        ' appears as plain note text.
        InsertHelpNoteHTML(" If you use a web-based email such as GMAIL Or Yahoo you will need to send the email manually to support@brivomex.example.", sBodyText)

        sImageName = sImagePath & "errorfiles.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Erorr Files in Program Folder")
        InsertHelpImageDivider(sBodyText)

        ' Each item shows a sample runtime message with only the leading word Error wrapped in a
        ' blue span. These are strings shown to the reader, not errors raised by this code.
        InsertHelpH2("Common Error Messages", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Object reference not set to an instance of an object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: There was an error parsing the query. [ Token line number = 1,Token line offset = 192,Token in <span class=""txt-dkbluebold"">Error</span> = s ]", sBodyText)
        ' The doubled quote inside the literal becomes one quote character, so the reader sees:
        ' Conversion from string " to type 'Double' is not valid.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Conversion from string "" to type 'Double' is not valid.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Specified argument was out of the range of valid values.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Index was outside the bounds of the array.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Access to the path 'C:\XXXXX' is denied.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Collection was modified; enumeration operation may not execute.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Cannot access a disposed object.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">Error</span>: Unable to cast object of type 'System.DBNull' to type 'System.Byte[]'.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "errormsg.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Error Messages")

    End Sub
    ''' <summary>
    ''' Produces the FAQ article as a series of bold question rows, each followed by a bullet list
    ''' of answers. Four places consult udtGlobal.ProgramFlag: three add whole questions, and one
    ''' adds a single bullet inside a list that is already open. The article's content therefore
    ''' varies with that value.
    ''' </summary>
    Friend Sub FAQArticle(ByRef sBodyText As String)

        InsertHelpH1("Frequently Asked Questions", sBodyText)

        ' Questions are plain rows whose whole text is in a blue span, not headings, so they sit
        ' at row level between the answer lists.
        InsertHelpRow("<span class=""txt-dkbluebold"">What is the best way to achieve great fit?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The BEST way to achieve great fit is to take your body measurements as accurately as possible and sew the recommended fitting garment.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "DO NOT agonize over the measurements.  The body measurements are only a place to start.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make the recommended fit garments using the best set of measurements you can take and the program's default settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After making your fit garment, contact our free technical support center and we will be happy to assist you in refining the fit.  We are really really good at it!", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Measuring and Fit Support on the Help Center screen for instructions on obtaining assistance with fitting issues", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Each question block is self-contained: one row, one opened list, its items and the
        ' matching close. A block can therefore be moved or removed as a unit without unbalancing
        ' the list calls.
        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my own measurements?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "While we recommend that you have a buddy take your measurements, it is possible to take them yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs use body measurements that are mostly easy to take by yourself.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs also ship with illustrated instructions, movies, and free technical support to assist you in the measuring process.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Case 1 To 5 is inclusive, and there is no Case Else. A ProgramFlag of 3 emits this
        ' question, while 0 or 6 skips it and emits nothing in its place.
        Select Case udtGlobal.ProgramFlag
            Case 1 To 5

                InsertHelpRow("<span class=""txt-dkbluebold"">Can I sell patterns created in PatternMaster?</span>", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkbluebold"">You CANNOT under any circumstances sell patterns created with any PatternMaster program in any version or module including the Style Editor, the Pattern Editor, and the Yardage Calculator in any form or format including, but not limited to, printed and digital forms.</span>", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Review the End User License Agreement (EULA) for additional details. Click on EULA on the Help Center toolbar.", sBodyText)
                EndBulletListRowHTML(sBodyText)

        End Select

        ' A separate Select over the same range. Because the two tests share one condition, both
        ' questions appear or neither does, and when present the sell-patterns question always
        ' comes before the sell-garments question.
        Select Case udtGlobal.ProgramFlag
            Case 1 To 5

                InsertHelpRow("<span class=""txt-dkbluebold"">Can I sell garments sewn from PatternMaster patterns?</span>", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Yes, you may sell garments sewn from patterns created in PatternMaster.", sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Review the End User License Agreement (EULA) for additional details. Click on EULA on the Help Center toolbar.", sBodyText)
                EndBulletListRowHTML(sBodyText)

        End Select

        ' From here the questions are unconditional, so they appear whatever ProgramFlag holds, up
        ' to the next Select.
        InsertHelpRow("<span class=""txt-dkbluebold"">Where is my product key?</span>", sBodyText)
        InsertHelpRow("To find your product key, follow the steps below.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sign into your account in our webstore.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on Orders to view all of your completed orders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the order containing the software program.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Product Key will be displayed in the order detail section.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">What is CAD?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "CAD stands for computer-aided design.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "It typically refers to programs such as AutoCAD that create vector or mathematically calculated lines and curves.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Cameo Pattern Design module and PatternMaster Pattern Editor are CAD programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I open patterns in other software programs?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns created in PatternMaster, Click and Sew, ePatterns, and Wild Things can only be opened in BrivoMex programs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Cameo software can export to a standard AutoCAD DXF formatted file that may open in other programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I make doll patterns in PatternMaster?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our software programs are designed to create patterns for humans.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "They require measurements taken from human bodies with human proportions.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our Wild Things Dolls program has been created specifically to work with a wide variety of dolls.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Visit our website at brivomex.example for details.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I create fashion illustrations and specification drawings?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "You can definitely create technical specification drawings (also called flats) with both Cameo and PatternMaster.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our programs are not art programs though and so are not suited to creating fashion illustrations.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We recommend programs such as Adobe Illustrator or CorelDraw for fashion illustration.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do you have a 3-D or virtual model?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "No, we do not offer a 3-D or virtual model.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I scan in pictures and make patterns?</span>", sBodyText)
        ' This list is opened before the ProgramFlag test and closed after it, so the open and
        ' close stay balanced whether or not the extra bullet is added.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Photographs of actual patterns can be scanned and imported them into BrivoMex programs and traced and edited.", sBodyText)

        ' Only this branch adds to a list already in progress. With ProgramFlag from 1 to 5 the
        ' list has three bullets; otherwise it has two.
        Select Case udtGlobal.ProgramFlag
            Case 1 To 5

                AppendBulletItemHTMLArrow(GetArrowColor, "Patterns traced into the PatternMaster Pattern Editor <span class=""txt-dkredbold"">CANNOT</span> be resized in the PatternMaster Style Editor.", sBodyText)
        End Select

        ' Appended unconditionally after the optional bullet, so it is always the last item in
        ' this list.
        AppendBulletItemHTMLArrow(GetArrowColor, "Photographs of garments cannot be scanned and turned into patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use a digitizing or graphics tablet?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "We do not provide support for digitizing tablets.  You may be able import patterns digitized in other software programs into Cameo if the program can export to an Auto CAD DXF formatted file.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns saved in the DXF format can be imported into our Cameo program and edited.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Graphics tablets and pen stylus can be used as input devices but we do not recommend them.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A two-button mouse is easier to use in our software programs.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I use tractor feed paper?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, if your printer or plotter has a Windows driver and supports tractor feed paper.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I take my patterns to a printing service and plot them?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, you would need to print your patterns to a PDF file that can be opened by the printing service.", sBodyText)
        ' The other articles are named by title text only; no link to them is built here.
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Can I print patterns for use with a projector?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, you would need to print your patterns to a PDF file that can be opened by your projector's software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> on the Articles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Review the article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> on the Articles tab.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Are there fabric yardage requirements?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our patterns are completely custom sizable. Since garment length and ease will vary greatly, we cannot provide estimated yardage requirements.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Our software programs ship with a yardage calculator that can easily determine the amount of fabric for any style.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' The same inclusive 1 to 5 test as above. Outside that range the sewing-instructions
        ' question is omitted, and the internet question follows the yardage answer directly.
        Select Case udtGlobal.ProgramFlag
            Case 1 To 5

                InsertHelpRow("<span class=""txt-dkbluebold"">Do you have step by step sewing instructions in PatternMaster?</span>", sBodyText)
                CreateBulletListRowHTML(sColSpan, sBodyText)
                AppendBulletItemHTMLArrow(GetArrowColor, "Yes, patterns created in PatternMaster and Wild Things come with full color illustrated sewing instructions.", sBodyText)
                EndBulletListRowHTML(sBodyText)
        End Select


        ' The last two questions are unconditional, so every ProgramFlag value ends the article
        ' the same way.
        InsertHelpRow("<span class=""txt-dkbluebold"">Do I need an active internet connection?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "An active internet connection is required for downloading or updating your software.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "An active internet connections is NOT required for using your software.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        InsertHelpRow("<span class=""txt-dkbluebold"">Do you take requests for new styles?</span>", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Yes, we do.  We <span class=""txt-dkbluebold"">LOVE</span> to hear from our customers and want to know what you want to sew.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "A forum is available in our Community Forums for posting wishes and dreams for new styles.", sBodyText)
        EndBulletListRowHTML(sBodyText)

    End Sub

End Module
