Imports Ionic
Imports BadgeEntry.ExceptionHandler
Imports BadgeEntry.ComponentLibConstant

Partial Public Class frmSetting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These controls are Friend WithEvents so that Handles clauses can attach to them and other
    ''' code in the assembly can reach them. Assigning a new instance to one of these fields moves
    ''' its Handles-bound handlers to the new control and unhooks the old one.
    ''' </summary>
    Friend WithEvents btnApply As System.Windows.Forms.Button
    ''' <summary>
    ''' Only one FolderBrowserDialog is declared. If several browse buttons use it, the SelectedPath
    ''' left by one browse becomes the starting folder of the next.
    ''' </summary>
    Friend WithEvents fbd As System.Windows.Forms.FolderBrowserDialog
    ''' <summary>
    ''' txtCompanyName is a single unnumbered TextBox that belongs to neither the employer set nor
    ''' any preparer set, so code that walks the preparer sets by index never reaches it; it has to
    ''' be read and written on its own.
    ''' </summary>
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label numbers have no fixed link to the fields they sit beside or to the preparer suffix.
    ''' For example, set 2's labels begin at Label28 and set 25's at Label216, so a label cannot be
    ''' found from a text box name.
    ''' </summary>
    Friend WithEvents Label4 As System.Windows.Forms.Label
    ''' <summary>
    ''' tabSetting is one of two TabControl fields; the other is tabPreparerDetail. A TabControl
    ''' draws only its selected page, but the controls on the other pages are still live fields, so
    ''' code can read or fill a box on a page the user is not looking at.
    ''' </summary>
    Friend WithEvents tabSetting As System.Windows.Forms.TabControl
    ''' <summary>
    ''' tabPreparer is a single page of its own and is a different control from tabPreparer1. The
    ''' pages for the individual preparers are tabPreparer1 to tabPreparer25.
    ''' </summary>
    Friend WithEvents tabPreparer As System.Windows.Forms.TabPage
    ''' <summary>
    ''' The employer controls carry the Employer prefix and no number, and only one employer set is
    ''' declared. Most of them match a preparer field once the prefix is swapped, for example
    ''' txtEmployerCity and txtPreparerCity.
    ''' </summary>
    Friend WithEvents tabEmployer As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtEmployerPrintTitle follows the same name pattern as txtPreparerPrintTitle, so employer
    ''' and preparer titles can be paired by swapping the prefix. The street field is the one that
    ''' breaks this pattern.
    ''' </summary>
    Friend WithEvents txtEmployerPrintTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox2 is declared among the employer controls, right before btnEmployerBrowse and
    ''' imgEmployerSignature. GroupBox1 goes with preparer set 1, so number 2 is taken by the
    ''' employer and preparer set 2's box is numbered 3.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' btnEmployerBrowse and btnEmployerClear are the employer's counterparts of btnPreparerBrowse
    ''' and btnPreparerClear. Each is its own WithEvents field, so a Handles clause written for a
    ''' preparer button does not fire for these.
    ''' </summary>
    Friend WithEvents btnEmployerBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' imgEmployerSignature is a PictureBox, so the signature is held in its Image property and not
    ''' in any Text. Image is Nothing until a picture is loaded, so code that saves the signature
    ''' has to allow for that case.
    ''' </summary>
    Friend WithEvents imgEmployerSignature As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    ''' <summary>
    ''' The zip code is a TextBox, so it is held as text. Leading zeros stay only while it is kept
    ''' as a string; converting it to a number turns "01234" into 1234.
    ''' </summary>
    Friend WithEvents txtEmployerZipCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' cmbEmployerState is a ComboBox with its own Items collection. Filling a preparer state combo
    ''' does not fill this one, so every state combo, employer or preparer, needs its items added
    ''' separately.
    ''' </summary>
    Friend WithEvents cmbEmployerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' The employer street field is named StreetNameNo, while every preparer set uses
    ''' StreetNameAndNo. Code that pairs employer and preparer fields by name cannot use one pattern
    ''' for both.
    ''' </summary>
    Friend WithEvents txtEmployerStreetNameNo As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtEmployerPrintName and txtEmployerPrintNameFirst are separate boxes declared far apart.
    ''' Any full name built from them has to be joined by the code that reads both.
    ''' </summary>
    Friend WithEvents txtEmployerPrintName As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtEmployerIdentificationNumber, txtEmployerOfficeCode and txtEmployerBusinessName have no
    ''' preparer counterpart. Code that copies fields between the employer and a preparer by a
    ''' shared name pattern must handle these three on their own.
    ''' </summary>
    Friend WithEvents txtEmployerIdentificationNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerOfficeCode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtEmployerBusinessName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' btnClear has no Employer or Preparer prefix and no number, so it is a different button from
    ''' btnEmployerClear and from every btnPreparerClear field. A handler bound to one of them does
    ''' not run when the others are clicked.
    ''' </summary>
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnEmployerClear As System.Windows.Forms.Button
    ''' <summary>
    ''' Only one preparer UseInReport box is declared, not one per preparer set. The employer has
    ''' its own box.
    ''' </summary>
    Friend WithEvents chkPreparerUseInReport As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' chkEmployerUseInReport reports its state through Checked, which is True or False, or through
    ''' CheckState. Its Text holds only the caption, so a stored setting should come from Checked.
    ''' </summary>
    Friend WithEvents chkEmployerUseInReport As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The export path fields are TextBoxes, so they accept any typed text as well as a folder
    ''' picked through fbd. Code that writes to these folders should not take it for granted that
    ''' the text names an existing folder.
    ''' </summary>
    Friend WithEvents txtExportToDatatrackPath As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtExportToFamousPath and txtExportToDatatrackPath end in Path, while txtExportToPDFPath
    ''' ends in PDFPath and txtExportToDatatech, txtExportToBadgeOnline and txtExportToExcel have no
    ''' Path suffix. No single name pattern finds every export field.
    ''' </summary>
    Friend WithEvents txtExportToFamousPath As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Browse button numbering starts at 2. No btnBrowse or btnBrowse1 field is declared.
    ''' </summary>
    Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
    ''' <summary>
    ''' tabOther is the third page field beside tabPreparer and tabEmployer. The order of
    ''' declarations does not show which page a control sits on: txtEmployerPrintNameFirst, for
    ''' example, is declared among the session and server directory fields that follow.
    ''' </summary>
    Friend WithEvents tabOther As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' chkUseSession and txtSessionLimit are declared together, but they are separate controls with
    ''' separate properties: Checked on the box and Text on the limit field.
    ''' </summary>
    Friend WithEvents chkUseSession As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The session limit is a plain TextBox, so its value arrives as a string. Anything that uses
    ''' it as a number has to convert it and decide what an empty or non-numeric entry means.
    ''' </summary>
    Friend WithEvents txtSessionLimit As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    ''' <summary>
    ''' The employer's first name is kept in a field separate from txtEmployerPrintName, the same
    ''' split the preparer sets use between PrintNameFirst and PrintName.
    ''' </summary>
    Friend WithEvents txtEmployerPrintNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' The two server directory fields are txtDirectoryOnServer and txtDirectoryArchieveOnServer,
    ''' the second spelled with "Archieve". Code that reaches either one through Friend access or by
    ''' control name must use these exact spellings.
    ''' </summary>
    Friend WithEvents txtDirectoryArchieveOnServer As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtDirectoryOnServer As System.Windows.Forms.TextBox
    ''' <summary>
    ''' btnBrowse3 is declared between the server directory fields and txtExportToPDFPath. A button
    ''' is not bound to any text box by where it is declared. The box that receives the chosen
    ''' folder is whichever box its Click handling writes to.
    ''' </summary>
    Friend WithEvents btnBrowse3 As System.Windows.Forms.Button
    Friend WithEvents txtExportToPDFPath As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse4 As System.Windows.Forms.Button
    ''' <summary>
    ''' txtExportToBadgeOnline and btnBrowse5 are declared next to txtExportToDatatech. Like the
    ''' other export fields, these are plain TextBoxes that hold whatever text is put into them.
    ''' </summary>
    Friend WithEvents txtExportToBadgeOnline As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse5 As System.Windows.Forms.Button
    ''' <summary>
    ''' txtExportToDatatech and txtExportToDatatrackPath differ by more than a suffix, so a search
    ''' by a shared stem such as "txtExportToData" matches both.
    ''' </summary>
    Friend WithEvents txtExportToDatatech As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    ''' <summary>
    ''' txtReportQuestionaireTitle is spelled "Questionaire". It is a title field that belongs to
    ''' neither the employer nor any preparer set, so code that loops over PrintTitle fields does
    ''' not include it.
    ''' </summary>
    Friend WithEvents txtReportQuestionaireTitle As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A TabControl shows its pages in the order of its TabPages collection, not in the order the
    ''' page fields are declared. The preparer pages here are declared in scattered groups: 1 and 2,
    ''' 3 to 5, 6 to 8, 9 to 15, 16, and 17 to 25.
    ''' </summary>
    Friend WithEvents tabPreparerDetail As System.Windows.Forms.TabControl
    ''' <summary>
    ''' There are 25 preparer pages, and page n goes with the controls ending in n. Page 1 is the
    ''' exception, since its controls carry no suffix.
    ''' </summary>
    Friend WithEvents tabPreparer1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' tabPreparer2 is declared right after tabPreparer1, while tabPreparer3 to tabPreparer5 come
    ''' only after all of set 1's controls.
    ''' </summary>
    Friend WithEvents tabPreparer2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Label20 is the first control declared for preparer set 1. Set 1's labels are Label20,
    ''' Label30, Label5, Label16, Label3, Label2 and Label1, with its title label Label57 declared
    ''' further down.
    ''' </summary>
    Friend WithEvents Label20 As System.Windows.Forms.Label
    ''' <summary>
    ''' Preparer set 1 has no numeric suffix (txtPreparerPrintNameFirst, imgPreparerSignature,
    ''' cmbPreparerState and so on), while sets 2 to 25 end in their number. Code that builds a
    ''' control name from an index has to use the bare name for index 1, because no field ending in
    ''' "1" is declared for that set.
    ''' </summary>
    Friend WithEvents txtPreparerPrintNameFirst As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox1 is the box declared with preparer set 1 and matches the set's number. Sets 2 to 6
    ''' do not match, because GroupBox2 is taken by the employer.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' btnPreparerClear and btnPreparerBrowse have no suffix, following set 1's rule. One handler
    ''' meant for several sets must list each button in its Handles clause or be attached to each
    ''' with AddHandler, because every button is its own WithEvents field.
    ''' </summary>
    Friend WithEvents btnPreparerClear As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse As System.Windows.Forms.Button
    ''' <summary>
    ''' imgPreparerSignature keeps its picture in Image, just as the employer's does. Each numbered
    ''' imgPreparerSignature field below holds its own Image, and clearing one leaves the others
    ''' unchanged.
    ''' </summary>
    Friend WithEvents imgPreparerSignature As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When a ComboBox's DropDownStyle allows typing, Text can hold a value that is not in Items.
    ''' Reading Text and reading SelectedItem from a preparer state combo can therefore give
    ''' different results.
    ''' </summary>
    Friend WithEvents cmbPreparerState As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName As System.Windows.Forms.TextBox
    ''' <summary>
    ''' tabPreparer3, tabPreparer4 and tabPreparer5 are declared together here, between set 1's
    ''' controls and set 2's.
    ''' </summary>
    Friend WithEvents tabPreparer3 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer4 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer5 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each later preparer set repeats the same eleven controls: print title, first name, group
    ''' box, clear and browse buttons, signature picture, zip code, state combo, city, street and
    ''' number, and print name. A new preparer field has to be added to all 25 sets with the suffix
    ''' kept in step, or the sets stop matching.
    ''' </summary>
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' Set 2 is the first set whose fields carry a suffix, for example txtPreparerCity2 and
    ''' cmbPreparerState2. Its group box is GroupBox3, and its labels are Label28, Label29, Label31
    ''' to Label35 and title label Label58, since Label30 belongs to set 1.
    ''' </summary>
    Friend WithEvents txtPreparerPrintNameFirst2 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    ''' <summary>
    ''' Group box numbers do not follow the preparer suffix. The box declared with set 2 is
    ''' GroupBox3, and the gap holds through set 6 (GroupBox7). Set 7's box has no number, and from
    ''' set 8 on the numbers match again. Find a preparer's group box by the controls declared with
    ''' it, not by its number.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' btnPreparerClear2 and btnPreparerBrowse2 are separate from set 1's buttons. A handler bound
    ''' to btnPreparerBrowse does not receive clicks on btnPreparerBrowse2.
    ''' </summary>
    Friend WithEvents btnPreparerClear2 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse2 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode2 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity2 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo2 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label36 opens set 3. In sets 3 to 5 each block takes seven labels in a row, so the first one
    ''' is 36 + 7 × (n − 3). For set 3 that gives 36, ending at Label42.
    ''' </summary>
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst3 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox4 is set 3's box, still one above the set number.
    ''' </summary>
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear3 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse3 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode3 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity3 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo3 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label43 opens set 4: 36 + 7 × (4 − 3) = 43, and the block runs to Label49.
    ''' </summary>
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst4 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox5 belongs to set 4, one above the set number as in sets 2 and 3.
    ''' </summary>
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear4 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse4 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode4 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity4 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo4 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName4 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label50 opens set 5: 36 + 7 × 2 = 50, and the block runs to Label56.
    ''' </summary>
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst5 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox6 is set 5's box. The offset of one continues to set 6.
    ''' </summary>
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear5 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse5 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode5 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity5 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo5 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The print titles for sets 1 to 5 are declared here, apart from the rest of their sets. From
    ''' set 6 on, the title is the first control declared in each set.
    ''' </summary>
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' The title labels for sets 1 to 5 run in order from Label57 to Label61, so set n's title
    ''' label is 56 + n. For set 3 that gives Label59.
    ''' </summary>
    Friend WithEvents txtPreparerPrintTitle As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle2 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle3 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle4 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle5 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' tabPreparer6, tabPreparer7 and tabPreparer8 are declared together here, ahead of set 6's
    ''' controls.
    ''' </summary>
    Friend WithEvents tabPreparer6 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer7 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer8 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' From set 6 on, each set declares eight labels in a row, starting with its title label. For
    ''' sets 6 to 15 the first label is 62 + 8 × (n − 6); for set 9 that gives 86.
    ''' </summary>
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle6 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst6 As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox7 is set 6's box and the last one that sits one above its set number.
    ''' </summary>
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear6 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse6 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode6 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity6 As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo6 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' tabPreparer9 to tabPreparer15 are declared as one block, after set 6's controls and before
    ''' set 7's.
    ''' </summary>
    Friend WithEvents tabPreparer9 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer10 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer11 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer12 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer13 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer14 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer15 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Label70 opens set 7: 62 + 8 × 1 = 70. Set 7's box is the unnumbered GroupBox.
    ''' </summary>
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle7 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst7 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    ''' <summary>
    ''' This unnumbered group box is the one declared with preparer set 7. It sits between GroupBox7
    ''' (set 6) and GroupBox8 (set 8).
    ''' </summary>
    Friend WithEvents GroupBox As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' btnPreparerClear7 and the set 7 fields after it keep the suffix 7 even though their group
    ''' box has no number.
    ''' </summary>
    Friend WithEvents btnPreparerClear7 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse7 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode7 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity7 As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo7 As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName7 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label78 opens set 8: 62 + 8 × 2 = 78.
    ''' </summary>
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle8 As System.Windows.Forms.TextBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst8 As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox8 is set 8's box. From here on the box number and the set suffix are equal.
    ''' </summary>
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear8 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse8 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode8 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState8 As System.Windows.Forms.ComboBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity8 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo8 As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label86 opens set 9: 62 + 8 × 3 = 86.
    ''' </summary>
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle9 As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst9 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear9 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse9 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode9 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState9 As System.Windows.Forms.ComboBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity9 As System.Windows.Forms.TextBox
    Friend WithEvents Label92 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo9 As System.Windows.Forms.TextBox
    Friend WithEvents Label93 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName9 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label94 opens set 10: 62 + 8 × 4 = 94.
    ''' </summary>
    Friend WithEvents Label94 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle10 As System.Windows.Forms.TextBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst10 As System.Windows.Forms.TextBox
    Friend WithEvents Label96 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear10 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse10 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label97 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode10 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState10 As System.Windows.Forms.ComboBox
    Friend WithEvents Label98 As System.Windows.Forms.Label
    Friend WithEvents Label99 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity10 As System.Windows.Forms.TextBox
    Friend WithEvents Label100 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo10 As System.Windows.Forms.TextBox
    Friend WithEvents Label101 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName10 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label102 opens set 11: 62 + 8 × 5 = 102.
    ''' </summary>
    Friend WithEvents Label102 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle11 As System.Windows.Forms.TextBox
    Friend WithEvents Label103 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst11 As System.Windows.Forms.TextBox
    Friend WithEvents Label104 As System.Windows.Forms.Label
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear11 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse11 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature11 As System.Windows.Forms.PictureBox
    Friend WithEvents Label105 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode11 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState11 As System.Windows.Forms.ComboBox
    Friend WithEvents Label106 As System.Windows.Forms.Label
    Friend WithEvents Label107 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity11 As System.Windows.Forms.TextBox
    Friend WithEvents Label108 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo11 As System.Windows.Forms.TextBox
    Friend WithEvents Label109 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label110 opens set 12: 62 + 8 × 6 = 110.
    ''' </summary>
    Friend WithEvents Label110 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle12 As System.Windows.Forms.TextBox
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst12 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear12 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse12 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature12 As System.Windows.Forms.PictureBox
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode12 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState12 As System.Windows.Forms.ComboBox
    Friend WithEvents Label114 As System.Windows.Forms.Label
    Friend WithEvents Label115 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity12 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo12 As System.Windows.Forms.TextBox
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label118 opens set 13: 62 + 8 × 7 = 118.
    ''' </summary>
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle13 As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst13 As System.Windows.Forms.TextBox
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear13 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse13 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode13 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState13 As System.Windows.Forms.ComboBox
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity13 As System.Windows.Forms.TextBox
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo13 As System.Windows.Forms.TextBox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName13 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label126 opens set 14: 62 + 8 × 8 = 126.
    ''' </summary>
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle14 As System.Windows.Forms.TextBox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst14 As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear14 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse14 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode14 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState14 As System.Windows.Forms.ComboBox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity14 As System.Windows.Forms.TextBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo14 As System.Windows.Forms.TextBox
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label134 opens set 15: 62 + 8 × 9 = 134. This is the last set the formula with base 62 fits.
    ''' </summary>
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle15 As System.Windows.Forms.TextBox
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst15 As System.Windows.Forms.TextBox
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear15 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse15 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode15 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState15 As System.Windows.Forms.ComboBox
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity15 As System.Windows.Forms.TextBox
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo15 As System.Windows.Forms.TextBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName15 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label142, btnBrowse6, txtExportToExcel and Label143 sit between set 15 and set 16. These two
    ''' labels take numbers 142 and 143, so set 16 begins at Label144, not Label142.
    ''' </summary>
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse6 As System.Windows.Forms.Button
    Friend WithEvents txtExportToExcel As System.Windows.Forms.TextBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    ''' <summary>
    ''' tabPreparer16 is declared by itself, right before set 16's controls.
    ''' </summary>
    Friend WithEvents tabPreparer16 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' From set 16 on, the first label is 144 + 8 × (n − 16). For set 18 that gives 160, which
    ''' matches Label160.
    ''' </summary>
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle16 As System.Windows.Forms.TextBox
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst16 As System.Windows.Forms.TextBox
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear16 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse16 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode16 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState16 As System.Windows.Forms.ComboBox
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity16 As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo16 As System.Windows.Forms.TextBox
    Friend WithEvents Label151 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName16 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' tabPreparer17 to tabPreparer25 are declared as one block, ahead of set 17's controls.
    ''' </summary>
    Friend WithEvents tabPreparer17 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer18 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer19 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer20 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer21 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer22 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer23 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer24 As System.Windows.Forms.TabPage
    Friend WithEvents tabPreparer25 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Label152 opens set 17: 144 + 8 × 1 = 152.
    ''' </summary>
    Friend WithEvents Label152 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle17 As System.Windows.Forms.TextBox
    Friend WithEvents Label153 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst17 As System.Windows.Forms.TextBox
    Friend WithEvents Label154 As System.Windows.Forms.Label
    Friend WithEvents GroupBox17 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear17 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse17 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label155 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode17 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState17 As System.Windows.Forms.ComboBox
    Friend WithEvents Label156 As System.Windows.Forms.Label
    Friend WithEvents Label157 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity17 As System.Windows.Forms.TextBox
    Friend WithEvents Label158 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo17 As System.Windows.Forms.TextBox
    Friend WithEvents Label159 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName17 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label160 opens set 18: 144 + 8 × 2 = 160.
    ''' </summary>
    Friend WithEvents Label160 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle18 As System.Windows.Forms.TextBox
    Friend WithEvents Label161 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst18 As System.Windows.Forms.TextBox
    Friend WithEvents Label162 As System.Windows.Forms.Label
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreparerClear18 As System.Windows.Forms.Button
    Friend WithEvents btnPreparerBrowse18 As System.Windows.Forms.Button
    Friend WithEvents imgPreparerSignature18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label163 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerZipCode18 As System.Windows.Forms.TextBox
    Friend WithEvents cmbPreparerState18 As System.Windows.Forms.ComboBox
    Friend WithEvents Label164 As System.Windows.Forms.Label
    Friend WithEvents Label165 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerCity18 As System.Windows.Forms.TextBox
    Friend WithEvents Label166 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerStreetNameAndNo18 As System.Windows.Forms.TextBox
    Friend WithEvents Label167 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintName18 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Label168 opens set 19: 144 + 8 × 3 = 168.
    ''' </summary>
    Friend WithEvents Label168 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintTitle19 As System.Windows.Forms.TextBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents txtPreparerPrintNameFirst19 As System.Windows.Forms.TextBox
    Friend WithEvents Label170 As System.Windows.Forms.Label
    ''' <summary>
    ''' GroupBox19 is set 19's box, numbered the same as its set.
    ''' </summary>
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox

#Region " Deklarasi "

    ''' <summary>
    ''' Class-level Dim fields are Private and start as Nothing. Each one has to be created before
    ''' it is first used, or the call throws a NullReferenceException. For each entity, an object
    ''' field and its Data field are declared side by side.
    ''' </summary>
    Dim m_objCompanyInformation As MsCompanyInformation.CompanyInformation
    Dim m_objCompanyInformationData As MsCompanyInformation.CompanyInformationData

    ''' <summary>
    ''' m_objSetting and m_objSettingData are single references, not arrays or lists, so each field
    ''' holds one instance at a time for the whole form.
    ''' </summary>
    Dim m_objSetting As MsSettingPreparerAndEmployer.SettingPreparerAndEmployer
    Dim m_objSettingData As MsSettingPreparerAndEmployer.SettingPreparerAndEmployerData

    ''' <summary>
    ''' objState has no matching Data field, unlike the other entities here, and it lacks the m_
    ''' prefix. The prefix has no effect on scope: every class-level Dim is Private.
    ''' </summary>
    Dim objState As MsState.State
    Dim m_objSettingParameter As MsSettingParameter.SettingParameter
    Dim m_objSettingParameterData As MsSettingParameter.SettingParameterData
    ''' <summary>
    ''' objGroupAccess and objGroupAccessData follow the object-and-Data pairing but drop the m_
    ''' prefix, like objState and the audit and user pairs below.
    ''' </summary>
    Dim objGroupAccess As MsGroupAccess.GroupAccess
    Dim objGroupAccessData As MsGroupAccess.GroupAccessData
    ''' <summary>
    ''' Because this is a Const, it is Private to the class and its text is fixed at compile time.
    ''' Changing the text changes every value this class compares with it or stores from it.
    ''' </summary>
    Const strFormName As String = "Setting"

    ''' <summary>
    ''' objAuditTrail and objAuditTrailData are declared after strFormName. Their position has no
    ''' effect at run time, because class fields are set up by declaration, not by the order they
    ''' are read.
    ''' </summary>
    Dim objAuditTrail As MsAuditTrailHistory.AuditTrailHistory
    Dim objAuditTrailData As MsAuditTrailHistory.AuditTrailHistoryData
    ''' <summary>
    ''' objUser and objUserData are the last object-and-Data pair. Like the others, they are Nothing
    ''' until assigned.
    ''' </summary>
    Dim objUser As MsUser.User
    Dim objUserData As MsUser.UserData

#End Region

End Class
