Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.io
Imports Microsoft.VisualBasic.Compatibility
Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each help handler shows its pages as modal OkOnly boxes in order, so the next page appears
    ''' only after the previous one is closed. Form16 is shown after the last page, and only when
    ''' tutor = 1.
    ''' </summary>
    Sub mnuhelpdates_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpdates.Click
        ' If building the text or showing a box fails, execution moves on, so the remaining pages
        ' and the tutor check still run.
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim message3 As String
        mess1 = "Although Teltaro will accept any text in a 'date' field, many other programs require 'date' fields to include only true dates.  To allow for transfer to other programs, Teltaro checks the information in all 'date' fields when saving GEDCOM format files.  Teltaro will convert dates from almost any recognisable format into standard 'Medium Date' format (that is, dates such as 11 Mar 1995).  This format is chosen as it is unambiguous - it won't matter if the file is reloaded onto a machine set to American or European date format in the Windows Control Panel."
        ' The leading spaces separate this text from mess1, because the two are joined with no
        ' line break on the first page.
        mess2 = "  You will not always have complete or exact dates, so as well as saving complete dates, Teltaro will also save dates such as - Mar 1995; 1995; c 1995; bef 1995; aft Mar 1995 - and will try and convert dates which include, for example, words such as pre, post, circa, before, after, or about into this format."
        message3 = "If Teltaro cannot convert your date, or the information clearly isn't a date, the Date Format dialog form will appear when you try to save a file in GEDCOM format.  This displays the 'offending' text, and gives you the choice of keeping the text in the date field even though other programs may not recognise it, amending the text and trying the date check routine again, or transferring the text, amending it if you wish, from the 'date' field and saving it instead as a 'note'."

        ' Two pages, shown one after the other. The second box appears only once the first is
        ' dismissed.
        MsgBox(mess1 & mess2, MsgBoxStyle.OkOnly, "                    Date Formats for GEDCOM Files   -    1                  ")
        MsgBox(message3, MsgBoxStyle.OkOnly, "                    Date Formats for GEDCOM Files     -      2          ")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Single-page help. Four paragraph strings and a closing literal are joined into one box, and
    ''' then the same tutor check runs as in the other help handlers.
    ''' </summary>
    Sub mnuhelpgetstart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpgetstart.Click
        ' Any failing statement below is skipped and the handler carries on with the next one, so
        ' no error box is ever raised from this help text.
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim mess5 As String
        ' mess1 is a one-line greeting. The two vbLf after it put the greeting on a line of its
        ' own above the first paragraph.
        mess1 = "Welcome to Teltaro!"
        mess2 = "Teltaro processes family tree data using 'Gedcom' format files as used by many commercial programs."
        mess3 = "A Gedcom file can include data from all branches of your family in a single (large) file."
        ' mess5 is the fourth paragraph in the box and sits directly after mess3. The gap in the
        ' variable numbering has no effect on the text shown.
        mess5 = "To get started ..... you must select an item from the 'File' menu.  Click on the 'Open Existing Gedcom file' item (or the toolbar open file icon) to view sample files or an existing Gedcom file, ... or start to input your own data by clicking on the 'Start Data Entry for a New Gedcom File' menu item or 'New' toolbar icon.  The 'Quick Tutor' menu item is a tutorial which takes you through all the main processes in Teltaro."
        ' Each vbLf pair leaves a blank line between paragraphs. The final toolbar sentence is a
        ' literal and has no variable of its own.
        MsgBox(mess1 & vbLf & vbLf & mess2 & vbLf & vbLf & mess3 & vbLf & vbLf & mess5 & vbLf & vbLf & "Virtually all menu items can be accessed more directly from the toolbar.", MsgBoxStyle.OkOnly, "Getting Started")
        ' This check runs only after the single box is closed, because MsgBox blocks until then.
        ' Any tutor value other than 1 ends the handler with nothing more shown.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Three-page help on the additional name field. The seven strings are split across the pages
    ''' as three, two and two, and each page is a modal box that must be closed before the next
    ''' appears.
    ''' </summary>
    Sub mnuhelphebnam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelphebnam.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim message3 As String
        Dim mess4 As String
        Dim mess5 As String
        Dim mess6 As String
        Dim mess7 As String
        ' mess1 opens page 1. Each of its paragraphs is separated from the next by the two vbLf in
        ' the page 1 call, not by anything inside the strings.
        mess1 = "If activated (see Help on Options) this additional name field can be used to store a further name (normally a religious or foreign name) for the individual.  The field will use either the same character set as the rest of the file or any other available character set or font.  For example, provided you have correctly installed the Hebrew font, the additional field may be used to enter a person's Hebrew name - in Hebrew characters."
        mess2 = "If the Hebrew font is installed and you select the Hebrew characters option, then when you type in the Hebrew Name box, you enter words from right to left - the program automatically pushes existing letters to the right as you type new ones.  However, the backspace key continues to delete characters to the left of the cursor; the delete key erases characters to the right.  You cannot use the Hebrew Name box for names transliterated into English phonetics - please use the 'also known as' box for this.  That box can, of course, also be used for a nickname or other information."
        message3 = "Note - Teltaro ships with a suitable Hebrew font - but you will need to install it by clicking on an install button before you can access it. "
        ' mess4 begins with two spaces, but it is the first text on page 2. Those spaces therefore
        ' appear at the start of the page instead of separating it from earlier text.
        mess4 = "  The keys to use for each Hebrew letter generally use the closest sounding equivalent as follows:"
        ' The key list is one long string. The blank line between it and mess4 comes only from the
        ' vbLf pair in the page 2 call.
        mess5 = "Aleph - a; Bet - b; Gimel - g; Dalet - d; Hey - h; Vav - v; Zayin - z; Chet - j (what else!) or Shift/h; Tet - u (it looks a bit like one!); Yud - y; Caf - c; Lamed - l; Mem - m; Nun - n; Samech - s; Ayin - i; Pay/Fay - p/f; Tzadi - x (why not!); Koof - k or q; Raish - r; Shin/Sin - w or shift/w (because it looks like one!); Taf - t.  Shift with the appropriate letter gives the 'final' versions (but take care to unhighlight any letters produced using the shift key before entering the next letter)."
        mess6 = "If you enter Foreign/Religious Names, they will appear on printed descendants and ancestry charts (provided you choose this option in the Tree/Chart Options Selection (in the Settings menu), and also on the individual's output form."
        mess7 = "Any other font can be used in a similar way to the Hebrew font - except that for all other fonts text is typed from left to right."
        ' Page 1 joins three paragraphs with a blank line between each. message3 is the last text
        ' before the user must press OK.
        MsgBox(mess1 & vbLf & vbLf & mess2 & vbLf & vbLf & message3, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  1")
        MsgBox(mess4 & vbLf & vbLf & mess5, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  2")
        ' This is the last page, so the tutor check below runs only once all three boxes have been
        ' dismissed in turn.
        MsgBox(mess6 & vbLf & vbLf & mess7, MsgBoxStyle.OkOnly, "The Foreign/Religious Name Facility  -  3")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Four-page help on html output. Page 1 joins two paragraphs and pages 2 to 4 each show a
    ''' single string, in that order.
    ''' </summary>
    Sub mnuhelphtml_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelphtml.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim message2 As String
        Dim mess3 As String
        Dim mess4 As String
        mess1 = "Teltaro allows you to save a wide range of html (web page) files, ranging from files which contain information about one individual - such as an information page, or an ancestry chart, through to saving the whole of your data as a pre-built website.   To assist those who want to custom-build their web sites, some intermediate files which the experienced user can customise and link together outside of Teltaro can also be saved."
        ' The three literals are joined into one string at assignment. Each piece before an
        ' ampersand ends with a space, so the joins add no line breaks and run the words on
        ' correctly.
        mess2 = "The following html files relating to individuals can be produced by Teltaro - " & "an information page file - click on the 'Save as web page' button when the individual's 'Show Details' form is displayed;  a compact descendants chart - click on the 'Save " & "as web page' button when a compact descendants chart is being displayed (these files can usefully be read by word processing programs);  an ancestry chart - click on 'Save as Web Page' button when an ancestry chart is being displayed."
        ' message2 is a separate local from mess2 despite the similar name, and it makes up the
        ' whole of page 2. Editing one does not change the other page.
        message2 = "The 'Save file as website' item in the file menu provides four options for saving your data.   The first item in the sub-menu is the most comprehensive.   It saves an html file which consists of - a 'welcome' section; a list of all the surnames which occur in your data (showing how many individuals carry that surname); an index list of every person included in your data; a compact descendants chart for each of the 'root' persons normally listed in the lower section of the background list; and an information page for each person listed in your file (except for un-named individuals, and those named as 'living').   The whole file is hyper-linked.   If you load the saved html file into a web browser (or suitable word processor) and click on a surname in the surname list, you will be taken to the first person with that surname in the person index.    Clicking on a name in the person index takes you to that person's position in one of the compact descendants charts. "
        mess3 = "Clicking on a name in a descendants chart takes you to that person's information page.   Each name within an information page is hyper-linked to that person's information page.   A link at the top of each information page takes you to that person's position in a compact descendants chart, and so on.   There are links to take you back to the welcome section, or back to the top of the surname list or person index in various parts of the file.   The number of links in the file means that a file containing several thousand individuals can be quite large."
        ' mess4 closes the sequence on page 4. Nothing follows it except the tutor check.
        mess4 = "The other sub-menu items reached from 'Save file as website' produce smaller files - the second entry produces a file similar to the first one, but does not include the descendants charts - clicking on a name in the person index jumps directly to the information page.   The third and fourth sub-menu items are for those who want to build their own websites.   The third entry just produces the surname list linked to a person index (this file can also be saved from the 'Actions' menu).  The final sub-menu item produces a complete set of information pages for each individual in the file - with all persons hyperlinked to their own information page."


        ' Page 1 pairs the general introduction with the list of single-person html files,
        ' separated by a blank line.
        MsgBox(mess1 & vbLf & vbLf & mess2, MsgBoxStyle.OkOnly, "Saving html files and web sites     -       1")
        MsgBox(message2, MsgBoxStyle.OkOnly, "Saving html files and web sites     -       2")
        MsgBox(mess3, MsgBoxStyle.OkOnly, "Saving html files and web sites     -       3")
        MsgBox(mess4, MsgBoxStyle.OkOnly, "Saving html files and web sites     -       4")
        ' Form16 is shown only after all four boxes have been closed, and only when tutor is 1.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Single-box help on Internet use, built from five strings with exactly two paragraph breaks.
    ''' </summary>
    Sub mnuhelpint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpint.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim message3 As String
        Dim mess4 As String
        ' mess1 ends with two trailing spaces. Because two vbLf follow it, those spaces sit at the
        ' end of the first line and do not join it to mess2.
        mess1 = "You can surf the Internet while using Teltaro.  "
        mess2 = "The Internet menu uses your default browser to access the web."
        mess3 = "  From the 'Internet' menu you can directly select the Teltaro Homepage, the Update page where you can check that you are using the latest version of Teltaro, you can email me with queries, and you can select a page which provides links to a number of genealogical research sites."
        message3 = "  Once the browser is displayed, you can enter other URLs (web addresses) and visit other sites, as you wish.  When you have finished, click on the close button or box."
        ' mess4 starts with two spaces, and since it follows a blank line, those spaces show at
        ' the start of the last paragraph.
        mess4 = "  Please note, that if you download an updated version of Teltaro, you will need to close Teltaro to complete the installation."
        ' mess2, mess3 and message3 are joined with no line break. mess3 and message3 start with
        ' spaces so they read as one paragraph.
        MsgBox(mess1 & vbLf & vbLf & mess2 & mess3 & message3 & vbLf & vbLf & mess4, MsgBoxStyle.OkOnly, "Linking to the Internet from within Teltaro")
        ' As in every help handler in this file, the tutor check is the last statement and runs
        ' after the box is closed.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Single-box introduction to help: a greeting line, one paragraph formed from three strings,
    ''' and a closing paragraph.
    ''' </summary>
    Sub mnuhelpintr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpintr.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim message3 As String
        Dim mess4 As String
        ' mess1 is set apart from the paragraph that follows by the vbLf pair in the MsgBox call.
        mess1 = "Welcome to the HELP facility in Teltaro!"
        mess2 = "Help messages are accessible by selecting from the 'Help' menu, or by using the function keys F1 onwards.  The complete help menu is available most of the time; when a particular form is displayed, help for that form is accessible through its own 'help' menu."
        mess3 = "  In addition, the banner just below the toolbar indicates information and suggested actions as the program runs, and the banner at the bottom of the screen reminds you of the name of the file in memory.  As you move the cursor over the toolbar icons, a message appears indicating the icon's function."
        message3 = "  In the case of some of the slightly more complex actions, messages will appear to guide you through the process."
        ' mess4 follows two vbLf, so it forms its own closing paragraph after the joined mess2,
        ' mess3 and message3 text.
        mess4 = "If in doubt just click on a menu item, or toolbar icon, or data on the screen - you are unlikely to cause any damage!  Good luck and enjoy using Teltaro."
        ' As in the Internet help, mess2, mess3 and message3 run together as one paragraph,
        ' separated only by their leading spaces.
        MsgBox(mess1 & vbLf & vbLf & mess2 & mess3 & message3 & vbLf & vbLf & mess4, MsgBoxStyle.OkOnly, "Introduction to HELP")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Two-page help on making family groups. mess1 to mess3 go on page 1 and mess4 with mess5 on
    ''' page 2.
    ''' </summary>
    Sub mnuhelplink_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelplink.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim mess4 As String
        Dim mess5 As String
        mess1 = "There are several methods for linking individuals into a family group - including a 'standard' method which is used to form new groups; a different method is used to add children to an existing family group."
        mess2 = "The 'standard' method is explained here.  If you need to add a child to an existing family group, just click on the name of one of the partners in the background list, and on 'show details', and refer to the instructions in the Help menu of the form which appears."
        mess3 = "The 'standard' method allows you to link two people in a marriage or partnership, and attach their children (if any).  You must first have entered data for all individuals concerned. The individuals are now linked with a few clicks of the mouse."
        mess4 = "Firstly, click on the 'Make New Family group' item in the Actions menu, or on the make family group icon in the 'Add / Link' box.  Now click on the 'Add/Select' button next to 'add father/husband', and then double click on the father/husband's name in the list which appears (you may need to scroll through the list to find him).   Then click on the 'Add/Select' button next to 'add wife/female partner', and then double click on her name in the list which appears.   Now complete any details you have regarding their marriage (and divorce).   If they had children click on the 'Add Child' button, and double clik on the first child's name.   Repeat the process for other children. "
        mess5 = "If you make a mistake, you can click on 'Add/Select' buttons again, or the 'Detach Child' button.  When the group is complete, click on the 'OK' button.  "
        ' Page 1 places mess1, then a blank line, then mess2 and mess3 joined directly with no
        ' line break between them.
        MsgBox(mess1 & vbLf & vbLf & mess2 & mess3, MsgBoxStyle.OkOnly, "                        Making family groups  -  1                       ")
        ' mess4 ends with a space, so mess5 continues the same paragraph on page 2 without a line
        ' break.
        MsgBox(mess4 & mess5, MsgBoxStyle.OkOnly, "                        Making family groups  -  2                      ")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Five-page help on loading and saving. The eleven strings are grouped three, one, two, three
    ''' and two across the pages, and each page waits for the previous box to close.
    ''' </summary>
    Sub mnuhelpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpload.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim mess4 As String
        Dim message4 As String
        Dim mess5 As String
        Dim mess6 As String
        Dim mess7 As String
        Dim mess8 As String
        Dim mess9 As String
        Dim mess10 As String
        ' mess1 leads page 1. Its trailing spaces come just before the vbLf pair and so do not
        ' affect where mess2 starts.
        mess1 = "You can load existing Gedcom files by selecting the 'Open Existing ...' item from the 'File' menu (or clicking on the 'Open folder' icon; note - the 'My Files' icon takes you directly to files you've used recently).  Similarly, you can save your data at any time by choosing the 'Save Immediately' or 'Save As ..' options from the 'File' menu (or clicking the Save Now or Save As 'disc' icons).  Note 1 - 'Save As..' gives your the opportunity to review/change the name of your saved file, and to review/change the file 'originator' information.  The 'Save Now' (Save Immediately) options use the existing file name and originator details as previously entered.  Note 2 - Teltaro will initially default to saving your files in your '(My) Documents' folder, when you use 'Save As'.  "
        mess2 = "If you attempt to carry out an action which would remove your data from memory you will be advised to save your data first.  Similarly, if you are about to overwrite your data on disk, you will be given the opportunity to change your file name.  When you over-write a file, the previous version is re-named as a backup file.  Should you need to load a backup file, just click on the open folder icon as usual, but select 'backup files' in the file type box in the file selector - this will list the backup files in the file list."
        mess3 = "A banner across the bottom of the screen indicates the name of the file currently in memory, and the banner below the toolbar gives an indication of actions you can take."
        mess4 = "If you have a Gedcom file loaded, it is possible to append further files to the end of your data using the 'append' item from the 'File' menu (or clicking the 'append file' icon - located in the lower left of the 'Start/Stop' box)."
        ' message4 is separate from mess4. message4 heads page 3, while mess4 fills page 2 on its
        ' own.
        message4 = "You may wish to save one branch of your Gedcom file as a separate Gedcom file - you can do this by selecting 'Save branch' in the File menu, or clicking on the icon in the lower left of the 'Save Data' box.  You may choose to retain the same ID numbers as in the main file (which will produce a file with some blank individuals), or to renumber individuals in the branch file consecutively from 1.  (Using the icon automatially selects this second option)."
        mess5 = "You will then be invited to click on the name of the root person for that branch, and select a name for the file.  Only those individuals who are descendants (or partners of descendants) of the root person are saved to the file.  Note that the main Gedcom file remains in memory and the main Gedcom file on disk is not affected.  If you wish to work on the branch Gedcom file you will need to load it in the normal way.  "
        mess6 = "(The 'save multiple branches' item in the file menu allows a file to be created from several root people - just select this item in the menu, then click on each root person in turn, and then on the 'tick' button to complete.)  "
        mess7 = "You can also save your data while excluding a branch of your family - note the whole branch is not excluded, only individuals who are NOT members of any other branch are omitted.  "
        mess8 = "The 'Save compacted file' item in the File menu saves the whole file, but renumbers the individuals while saving to get rid of any unused numbers which may have appeared through deleting individuals, or through the file having been creating as a branch of a larger file. "
        mess9 = "If you are going to publish your family tree, or post it on the internet, some sites prohibit the inclusion of information about living persons, in case privacy laws are infringed.   Teltaro allows you to save your file, with details of living persons removed, whilst still retaining the correct structure of your tree, by clicking on 'Save data ... hiding living persons'.   As with the save branch options, the original file remains in memory, so you need to load the 'living hidden' file to examine it.  "
        mess10 = "You can also save compact descendants charts and address lists as simple text files (which can be loaded into a text editor or word processor for further manipulation), and ancestry charts can be saved as bitmap files (for subsequent loading into a graphics program) - just click on the 'Save as ..' button which appears when the chart or list is displayed on screen.  "

        ' Page 1 joins the load and save, overwrite and banner texts with a blank line between
        ' each.
        MsgBox(mess1 & vbLf & vbLf & mess2 & vbLf & vbLf & mess3, MsgBoxStyle.OkOnly, "            Loading and Saving Files  - 1           ")
        ' Page 2 holds only the append text, so the pages after it are shifted by one relative to
        ' the order in which the strings are declared.
        MsgBox(mess4, MsgBoxStyle.OkOnly, "            Loading and Saving Files  - 2           ")
        ' The two branch-saving texts share page 3. The multiple-branch, exclusion and compaction
        ' texts follow on page 4.
        MsgBox(message4 & vbLf & vbLf & mess5, MsgBoxStyle.OkOnly, "            Loading and Saving Files  - 3           ")
        MsgBox(mess6 & vbLf & vbLf & mess7 & vbLf & vbLf & mess8, MsgBoxStyle.OkOnly, "            Loading and Saving Files  - 4           ")
        ' Page 5 pairs the hidden-living-persons text with the text on saving charts and lists.
        ' Both strings end with trailing spaces that fall at paragraph ends.
        MsgBox(mess9 & vbLf & vbLf & mess10, MsgBoxStyle.OkOnly, "            Loading and Saving Files  - 5           ")
        ' Form16 can appear only after the fifth box has been closed.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Three-page help on entering data for a new file. The declaration continues onto the next
    ''' line with the underscore, and Handles binds it to the Click event of mnuhelpnewpaf.
    ''' </summary>
    Sub mnuhelpnewpaf_Click(ByVal eventSender As System.Object, _
                                      ByVal eventArgs As System.EventArgs) Handles mnuhelpnewpaf.Click
        ' A failing MsgBox or Show call is passed over, and the handler continues with the next
        ' statement.
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim message2 As String
        mess1 = "Click on the 'Start Data Entry for a New Gedcom file' item in the File menu and you will be presented with a form to input an individual person's details.  Fill in the information you have regarding a person's name, gender, occupation, address, birth, and death; the 'also known as' box can be used for a nickname; the 'tree note' box is for a brief note about the person which will appear on printed trees; the 'Hidden Note' box is for more extensive notes; the 'source' boxes allow you to note where you obtained the information. (Use the Tab key or mouse to move from field to field, and don't forget to select a gender - click on the male or female button)."
        mess2 = "Click on OK when you are happy with the data and a form will appear for another person's details.  People can be entered in any order, and as each form is completed some data will appear in the background window.  If you click on the 'R' button attached to certain fields information from the last record to use that field will be automatically inserted - to avoid you having to type the same information again."
        mess3 = "After you have entered a group of people you can click on 'Cancel' to stop more forms appearing; you can continue to enter data for more people by selecting 'Add New Individual' from the 'Actions' menu (or clicking on the '+' icon in the 'Add / Link' box). "
        ' message2 is shown on its own as the third page, after mess2 and mess3 have shared page
        ' 2.
        message2 = "Next you must link individuals by inputting information about marriages (or other partnerships), and linking children to parents to form families. Each individual will have an ID number, and each family group will have a family number - Teltaro will allocate these automatically.  Individuals and their ID numbers are displayed in the background either in ID number or alphabetic order depending on your choice from the menu.  You can edit a person's details by clicking on the list, and then on 'show details', to display their 'Details of Individual' form."

        ' Three pages. The second joins the data entry and Cancel texts with a blank line between
        ' them.
        MsgBox(mess1, MsgBoxStyle.OkOnly, "      Entering Data for a New Gedcom file - 1     ")
        MsgBox(mess2 & vbLf & vbLf & mess3, MsgBoxStyle.OkOnly, "      Entering Data for a New Gedcom file - 2     ")
        MsgBox(message2, MsgBoxStyle.OkOnly, "      Entering Data for a New Gedcom file - 3     ")
        ' The tutor check runs only once all three pages have been closed.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Five-page help on printing and display. The nine strings are grouped three, two, two, one
    ''' and one across the pages.
    ''' </summary>
    Sub mnuhelpprint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpprint.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess3 As String
        Dim message3 As String
        Dim mess4 As String
        Dim mess5 As String
        Dim mess6 As String
        Dim mess7 As String
        Dim mess8 As String
        Dim mess9 As String
        mess1 = "Teltaro offers a number of options for displaying data and trees on the screen, or printing them on a printer."
        mess3 = "The program can display or print traditional family trees, descendants charts (a compact version of a family tree) or ancestry charts (showing an individual's direct ancestors) - choose from the 'Actions' menu (or the toolbar icons) and then select the subject person from the list displayed on the screen.  (Alternatively, just click on a name in the list and then on 'Show .. tree/chart').  You can also print all the known data on an individual and his/her family by clicking on the 'Print' button when an Individual's 'Show Details' form is displayed; you can also print out an index list of names, and also an address list."
        message3 = "In addition, the program can also display and print a Wide Family Group - seven generations surrounding an individual.  Just click on a name in the background list, and on 'Show Family Group'.  Use the Actions menu to print the chart or to hide the display."
        ' The two literals are joined at assignment. The first ends with "A " so the sentence runs
        ' on into the second piece without a break.
        mess4 = "You can choose the items to be included on the charts/trees (see Help on Chart and Program Options).  In addition, you can choose the font and font size to be used.  If a tree or chart is displayed on the screen, then clicking on the 'Preview' button.  A " & "preview of the printed output is shown on screen (page by page where applicable) so that you can check that the display is as you want it - before confirming the Print instruction. "
        ' The second literal starts with a space, so "family" and "tree" stay separate words once
        ' joined.
        mess5 = "You can enhance the printing by adding colour to printed output, highlighting particular individuals, and hiding branches on compact descendant and traditional family" & " tree charts.  The bottom section of the form displayed when you select 'Font, Size, Colour ...' in the Setting menu allows you to select the colours to be used for Headings and highlighted individuals - just click on the blocks of colour."
        mess6 = "You can highlight individuals on printouts by clicking on their name in the background window (or any tree display) and clicking on 'Highlight Individual' on the menu which appears - this highlights the individual on printed output."
        mess7 = "Parts of descendants charts and family trees can be hidden by clicking on an individual's name, and then on 'Hide descendants ...' on the menu which appears.  This allows you to reduce the size of a printout, if you need to simplify a chart to show how distant people are related."
        mess8 = "You can remove the highlighting from an individual by clicking on their name again - the menu item now allows you to remove the highlighting.  Follow a similar action if you now want to display an individual's descendants - click on their name and then on the menu item.  If you wish to clear all highlighting (or remove all hiding of descendants) use the 'Settings' menu - there is no need to click on each individual separately!"
        mess9 = "You can also view the details for each individual and each family group, by clicking on the 'View ....' items at the foot of the Actions menu.   Clicking on 'View Details of Individuals' shows the 'Show Details' form for individual number 1.   You can scroll through all the individuals by using the up/down arrows next to the ID number at the top left of the form; alternatively, double clicking on the ID number allows you to type in the number of an individual; pressing enter will 'jump' to that person.   Clicking on OK or Cancel closes the viewing session.   The same 'rules' apply to viewing Family Groups."

        ' Five pages, shown in order. Page 1 joins the opening, chart and wide family group texts.
        MsgBox(mess1 & vbLf & vbLf & mess3 & vbLf & vbLf & message3, MsgBoxStyle.OkOnly, "                              Printing and Displaying Data - 1                           ")
        ' Page 2 holds the preview text and the colour text, separated by a blank line.
        MsgBox(mess4 & vbLf & vbLf & mess5, MsgBoxStyle.OkOnly, "                              Printing and Displaying Data - 2                           ")
        ' The titles on pages 3 to 5 carry more padding spaces than those on pages 1 and 2. The
        ' padding is part of the title string only and does not change the message text.
        MsgBox(mess6 & vbLf & vbLf & mess7, MsgBoxStyle.OkOnly, "                                    Printing and Displaying Data - 3                                ")
        MsgBox(mess8, MsgBoxStyle.OkOnly, "                                    Printing and Displaying Data - 4                                ")
        ' Page 5 is the last box, and the tutor check follows it.
        MsgBox(mess9, MsgBoxStyle.OkOnly, "                                    Printing and Displaying Data - 5                                ")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Three-page help on relationship search. The six strings are shown two per page, in
    ''' declaration order except that message2 is the second string.
    ''' </summary>
    Sub mnuhelpsearch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelpsearch.Click
        On Error Resume Next
        Dim mess1 As String
        Dim message2 As String
        Dim mess3 As String
        Dim mess4 As String
        Dim mess5 As String
        Dim mess6 As String
        mess1 = "Teltaro allows you to find out if and how individuals in a Gedcom file are related to each other.  You can use this facility to gain a better understanding of how the whole family fits together, or to check that the family groups have been entered correctly."
        message2 = "Click on either the 'Find Relationship between' item in the Actions menu, or the search ('?') icon in the centre of the 'Display, Save, and Print...' box.  Now click on one individual in the background window, and then on the second individual.  (You may display the background list either alphabetically or in number order - just click the relevant icon.)  (Alternatively, just click on a name in the list, or on any tree display, and then on 'Find relationship..', and then on the second name).  "
        ' mess3 and mess4 share page 2, so the one-line mess4 sits below the search description
        ' after a blank line.
        mess3 = "'Teltaro' will search for up to 10 generations (assuming the data is available) to see if a link exists.  It searches firstly for immediate family connections, then for direct ancestor-descendant links, then for any common ancestor.  If it cannot find a direct connection, it looks for connections between each individual and the other person's spouse(s) or partner(s), if any."
        mess4 = "The connection (if any) will then be displayed."
        mess5 = "You can also ask Teltaro to search the whole file and list all of any person's relatives.  Just choose 'List ALL relatives ...' in the Actions menu and then click on a person's name in one of the lists (or click on a person's name and then on 'Show All Relatives').   A list of the person's relatives in alphabetic order will appear - NOTE, if your file is very large (over 1000 names) this process may take several seconds and parts of the display may temporarily disappear."
        mess6 = "Once the list has appeared, you can choose to print or save the list using the buttons on the toolbar; or you can hide the display, or click on names in the list."

        ' Three pages. The all-relatives text and the print or save text share the last page.
        MsgBox(mess1 & vbLf & vbLf & message2, MsgBoxStyle.OkOnly, "           Searching for Relationships between Individuals  -  1            ")
        MsgBox(mess3 & vbLf & vbLf & mess4, MsgBoxStyle.OkOnly, "           Searching for Relationships between Individuals  -  2          ")
        MsgBox(mess5 & vbLf & vbLf & mess6, MsgBoxStyle.OkOnly, "           Searching for Relationships between Individuals  -  3          ")
        ' Form16 is shown only after the third page has been dismissed and only when tutor is 1.
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' Four-page help on program and tree options. Page 1 is mess1 plus the single-space mess2,
    ''' pages 2 and 4 show one string each, and page 3 joins two.
    ''' </summary>
    Sub mnuhelptoolbar_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuhelptoolbar.Click
        On Error Resume Next
        Dim mess1 As String
        Dim mess2 As String
        Dim mess3 As String
        Dim message3 As String
        Dim mess4 As String
        Dim mess5 As String
        mess1 = "Teltaro allows you to customise the program, in particular, it allows you to tailor the tree display to include only the information you wish to see.  The selections are made either from the 'Settings' menu, or the group of icons in the 'Options' box."
        ' A single space, so page 1 ends with two line feeds and this space after mess1.
        mess2 = " "
        ' mess3 is the only text on page 2.
        mess3 = "Page Setup - allows you to review and then amend if necessary the paper size and orientation of the paper, and to set the margins which Teltaro will use.  The Windows page setup dialog also gives access to the Windows printer dialog box - allowing choice of printer, and selection of printer-specific properties/options."
        message3 = "Tree/Chart options selection - allows you to select which items should appear on trees - Note that whilst the settings strictly apply to printed output only, some settings are also reflected in the screen displays as well.  You can choose the items to include for descendants charts and ancestry charts, including limiting the number of generations which appear, and the symbol used to indicate a marriage or partnership.  (The Help menu which can be accessed when the tree options selection form is visible provides more details)"
        mess4 = "The various options are saved with your data when you save your file, and will re-load when you load your file again, so the settings do not need to be re-entered each time.  However, you can reset all settings to the standard settings which appear when the program is first loaded, by selecting the 'reset settings' item in the settings menu."
        ' mess5 is the only text on page 4, the last box before the tutor check.
        mess5 = "Font ... and Foreign Name option - allows the Foreign/Religious Name field to be activated, and the character set to be used to be chosen - see its own Help.  This part of the settings form also allows the font, font sizes and colours which will be used for printed output to be selected. "

        ' Four pages. Page 3 combines the chart options text with the note on saving and resetting
        ' settings.
        MsgBox(mess1 & vbLf & vbLf & mess2, MsgBoxStyle.OkOnly, "Program and Tree Options  -  1")
        MsgBox(mess3, MsgBoxStyle.OkOnly, "Program and Tree Options  -  2")
        MsgBox(message3 & vbLf & vbLf & mess4, MsgBoxStyle.OkOnly, "Program and Tree Options  -  3")
        MsgBox(mess5, MsgBoxStyle.OkOnly, "Program and Tree Options  -  4")
        If tutor = 1 Then Form16.Show()
    End Sub
    ''' <summary>
    ''' All-relatives search from the toolbar strip. It cancels any pending operation, closes the
    ''' current screen, then searches for relatives of the person in idsel.
    ''' </summary>
    Sub mnustripallrel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustripallrel.Click
        ' A failing step is skipped and the next one runs, so a failed cancel or close call does
        ' not stop the search from starting.
        On Error Resume Next
        ' If either cancel button is visible, cmdcancel_Click runs first, with cmdcancel passed as
        ' sender even when only cmdcancelfam is showing.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' When listnumb is 2 or 3 the screen-close handler runs here and again on the next line.
        ' It therefore runs twice for those lists and once for any other value.
        If listnumb = 2 Or listnumb = 3 Then Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ' This call does not depend on any condition, and it comes after the cancel step. Any
        ' pending operation is therefore cancelled before the screen is closed.
        Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ' ms is assigned only after both close calls, so whatever value they leave in it is
        ' replaced by 53 before the search.
        ms = 53
        ' The search runs only when a person is selected. When idsel is 0 or below, the screen has
        ' already been closed and ms set to 53, but nothing else happens.
        If (idsel > 0) Then
            ' firstp is set before the label text is built, so it holds the selected ID even if
            ' the label line fails.
            firstp = idsel
            ' Trim removes padding from the stored names. For example, forenm " Ann " and surnm
            ' "Lee " give "Searching for all relatives of Ann Lee". If indexing by idsel fails
            ' here, On Error Resume Next skips only this line and the search still starts.
            Label2.Text = "Searching for all relatives of " & Trim(forenm(idsel)) & " " & Trim(surnm(idsel))
            ' firstp and searchp both hold the selected ID before allrellist is called.
            searchp = idsel
            ' allrellist receives no arguments. The only state this handler sets before the call
            ' is ms, firstp, searchp and Label2.Text.
            allrellist()
        End If
    End Sub
    ''' <summary>
    ''' Ancestry chart from the toolbar strip. It cancels any pending operation, clears the screen
    ''' and resets the id and order arrays, then hands over to the current list's handler or draws
    ''' the chart directly.
    ''' </summary>
    Sub mnustripancest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnustripancest.Click
        ' Errors in the cancel, close, ReDim or list handler calls are skipped, and execution
        ' continues with the next statement of this handler.
        On Error Resume Next
        ' The cancel runs before ms and scrn are set, so the values assigned below come after
        ' anything cmdcancel_Click does.
        If cmdcancel.Visible = True Or cmdcancelfam.Visible = True Then Call cmdcancel_Click(cmdcancel, New System.EventArgs())
        ' Because of this first assignment, ms is already 25 while mnupafclosescreen_Click runs.
        ms = 25
        ' scrn is reset before the screen is closed, so the close call runs with scrn at 0.
        scrn = 0
        ' Unlike the all-relatives handler, this handler calls the close once, whatever the value
        ' of listnumb.
        Call mnupafclosescreen_Click(mnupafclosescreen, New System.EventArgs())
        ' ReDim without Preserve discards the earlier contents. Each array gets indices 0 to 128,
        ' which is 129 elements.
        ReDim id(128)
        ' Both arrays are reset before the branch below, so the list handlers and ascendchart
        ' start with id and order holding their default element values.
        ReDim order(128)
        ' ms is set to 25 both before and after the close call, so it is 25 when the list handlers
        ' below run, whatever the close call left in it.
        ms = 25
        ' listnumb decides which list's selection handler continues the chart. Any value other
        ' than 1 to 4 draws the chart at once through ascendchart.
        If listnumb = 2 Then
            ' The list handler is called directly, with its list control as sender and a new
            ' EventArgs, just as it would be if its selection had changed.
            Call list2_SelectedIndexChanged(List2, New System.EventArgs())
        ElseIf listnumb = 3 Then
            Call list3_SelectedIndexChanged(List3, New System.EventArgs())
        ElseIf listnumb = 1 Then
            ' listnumb holds only one value at a time, so the order of these ElseIf tests does not
            ' change which handler runs.
            Call List1_SelectedIndexChanged(List1, New System.EventArgs())
        ElseIf listnumb = 4 Then
            Call List4_SelectedIndexChanged(List4, New System.EventArgs())
        Else
            ' Only this direct path shows the tutor form. When one of the list handlers above
            ' takes over, this handler does not show Form16.
            Call ascendchart()
            ' tutor is checked only after ascendchart returns, so Form16 appears once the chart
            ' call has finished.
            If tutor = 1 Then Form16.Show()
        End If
    End Sub
    ''' <summary>
    ''' Branch save from the toolbar strip, reusing the single-branch menu handler before saving.
    ''' </summary>
    Sub mnustripbranch_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnustripbranch.Click
        ' branchsave is called only after the single-branch save handler returns. Unlike the other
        ' handlers here there is no On Error Resume Next, so an error in either call is raised
        ' rather than skipped.
        Call mnuloadsavebrone_Click(mnuloadsavebrone, New System.EventArgs())
        ' mnuloadsavebrone_Click is a Sub and branchsave takes no arguments, so this handler
        ' passes nothing directly from one call to the other.
        Call branchsave()
    End Sub
End Class
