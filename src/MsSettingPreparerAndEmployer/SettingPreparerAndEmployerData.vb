' Holds one record of signer details: a single employer block and twenty-five preparer slots. Each
' slot is its own set of public string fields rather than an entry in a list. Every string starts
' as String.Empty and both flags start as False, so a new instance reads as blank without null
' checks. The class has no methods and no constructor. Code that fills or reads it works on the
' fields directly, so the field names are the whole contract between writer and reader.
Imports System.Data.SqlClient

Namespace MsSettingPreparerAndEmployer
''' <summary>
''' A plain field container with no validation or change tracking. Nothing ties a slot's fields
''' together, so a slot can have a name set while its address fields stay String.Empty.
''' </summary>
Public Class SettingPreparerAndEmployerData
    '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
    Public PreparerPrintName As String = String.Empty
	Public PreparerSignature As String = String.Empty
	''' <summary>
	''' Each preparer slot and the employer carry both a Signature and a SignatureReport string.
	''' They are separate fields, so assigning one leaves the other unchanged.
	''' </summary>
	Public PreparerSignatureReport As String = String.Empty
	''' <summary>
	''' The address is split into street, city, state and zip as four unchecked strings. Because the
	''' zip is text, a value such as 02134 keeps its leading zero.
	''' </summary>
	Public PreparerStreetNameAndNo As String = String.Empty
	Public PreparerCity As String = String.Empty
	Public PreparerState As String = String.Empty
	Public PreparerZipCode As String = String.Empty
	''' <summary>
	''' The employer has exactly one block of fields, with no numbered copies like the preparer
	''' slots have.
	''' </summary>
	Public EmployerPrintName As String = String.Empty
	''' <summary>
	''' Title, business organization name, office code and identification number exist only for the
	''' employer. Preparers get a PrintTitle field further down but none of the other three.
	''' </summary>
	Public EmployerPrintTitle As String = String.Empty
	Public EmployerSignature As String = String.Empty
	Public EmployerSignatureReport As String = String.Empty
	Public EmployerBusinessOrganizationName As String = String.Empty
	Public EmployerStreetNameAndNo As String = String.Empty
	Public EmployerCity As String = String.Empty
	Public EmployerState As String = String.Empty
	Public EmployerZipCode As String = String.Empty
	Public EmployerOfficeCode As String = String.Empty
	''' <summary>
	''' The identification number is kept as a string, so any separators or leading zeros are stored
	''' exactly as entered.
	''' </summary>
	Public EmployerIdentificationNumber As String = String.Empty
	''' <summary>
	''' There is one preparer flag with no numbered copies, so nothing in this class marks an
	''' individual preparer slot as included or excluded. EmployerUseInReport below is likewise
	''' False until a caller sets it.
	''' </summary>
	Public PreparerUseInReport As Boolean = False
	Public EmployerUseInReport As Boolean = False
	''' <summary>
	''' PrintNameFirst is a second, independent name string beside PrintName for each party. Nothing
	''' here keeps the two consistent.
	''' </summary>
	Public PreparerPrintNameFirst As String = String.Empty
	Public EmployerPrintNameFirst As String = String.Empty
	''' <summary>
	''' Slots two to five are declared here with only seven fields each. Their PrintNameFirst and
	''' PrintTitle fields come later, after slot five, so the nine fields of these four slots are
	''' not adjacent in the source.
	''' </summary>
	Public PreparerPrintName2 As String = String.Empty
	Public PreparerSignature2 As String = String.Empty
	Public PreparerSignatureReport2 As String = String.Empty
	Public PreparerStreetNameAndNo2 As String = String.Empty
	Public PreparerCity2 As String = String.Empty
	Public PreparerState2 As String = String.Empty
	Public PreparerZipCode2 As String = String.Empty
	Public PreparerPrintName3 As String = String.Empty
	Public PreparerSignature3 As String = String.Empty
	Public PreparerSignatureReport3 As String = String.Empty
	Public PreparerStreetNameAndNo3 As String = String.Empty
	Public PreparerCity3 As String = String.Empty
	Public PreparerState3 As String = String.Empty
	Public PreparerZipCode3 As String = String.Empty
	Public PreparerPrintName4 As String = String.Empty
	Public PreparerSignature4 As String = String.Empty
	Public PreparerSignatureReport4 As String = String.Empty
	Public PreparerStreetNameAndNo4 As String = String.Empty
	Public PreparerCity4 As String = String.Empty
	Public PreparerState4 As String = String.Empty
	Public PreparerZipCode4 As String = String.Empty
	Public PreparerPrintName5 As String = String.Empty
	Public PreparerSignature5 As String = String.Empty
	Public PreparerSignatureReport5 As String = String.Empty
	Public PreparerStreetNameAndNo5 As String = String.Empty
	Public PreparerCity5 As String = String.Empty
	Public PreparerState5 As String = String.Empty
	Public PreparerZipCode5 As String = String.Empty
	''' <summary>
	''' These are the deferred PrintNameFirst fields for slots two to five. Slot one's counterpart
	''' is PreparerPrintNameFirst near the top.
	''' </summary>
	Public PreparerPrintNameFirst2 As String = String.Empty
	Public PreparerPrintNameFirst3 As String = String.Empty
	Public PreparerPrintNameFirst4 As String = String.Empty
	Public PreparerPrintNameFirst5 As String = String.Empty
	''' <summary>
	''' PrintTitle for slot one, which has no suffix, followed by slots two to five.
	''' EmployerPrintTitle is a separate field and is not shared with any preparer.
	''' </summary>
	Public PreparerPrintTitle As String = String.Empty
	Public PreparerPrintTitle2 As String = String.Empty
	Public PreparerPrintTitle3 As String = String.Empty
	Public PreparerPrintTitle4 As String = String.Empty
	Public PreparerPrintTitle5 As String = String.Empty
	''' <summary>
	''' From slot six onward, each slot is one block of nine fields in a fixed order: name,
	''' signature, signature report, street, city, state, zip, first name, title.
	''' </summary>
	Public PreparerPrintName6 As String = String.Empty
	Public PreparerSignature6 As String = String.Empty
	Public PreparerSignatureReport6 As String = String.Empty
	Public PreparerStreetNameAndNo6 As String = String.Empty
	Public PreparerCity6 As String = String.Empty
	Public PreparerState6 As String = String.Empty
	Public PreparerZipCode6 As String = String.Empty
	''' <summary>
	''' In these later blocks, PrintNameFirst and PrintTitle close each block. So slot six runs from
	''' PreparerPrintName6 through PreparerPrintTitle6.
	''' </summary>
	Public PreparerPrintNameFirst6 As String = String.Empty
	Public PreparerPrintTitle6 As String = String.Empty
	Public PreparerPrintName7 As String = String.Empty
	Public PreparerSignature7 As String = String.Empty
	Public PreparerSignatureReport7 As String = String.Empty
	Public PreparerStreetNameAndNo7 As String = String.Empty
	Public PreparerCity7 As String = String.Empty
	Public PreparerState7 As String = String.Empty
	Public PreparerZipCode7 As String = String.Empty
	Public PreparerPrintNameFirst7 As String = String.Empty
	Public PreparerPrintTitle7 As String = String.Empty
	Public PreparerPrintName8 As String = String.Empty
	Public PreparerSignature8 As String = String.Empty
	Public PreparerSignatureReport8 As String = String.Empty
	Public PreparerStreetNameAndNo8 As String = String.Empty
	Public PreparerCity8 As String = String.Empty
	Public PreparerState8 As String = String.Empty
	Public PreparerZipCode8 As String = String.Empty
	Public PreparerPrintNameFirst8 As String = String.Empty
	Public PreparerPrintTitle8 As String = String.Empty
	Public PreparerPrintName9 As String = String.Empty
	Public PreparerSignature9 As String = String.Empty
	Public PreparerSignatureReport9 As String = String.Empty
	Public PreparerStreetNameAndNo9 As String = String.Empty
	Public PreparerCity9 As String = String.Empty
	Public PreparerState9 As String = String.Empty
	Public PreparerZipCode9 As String = String.Empty
	Public PreparerPrintNameFirst9 As String = String.Empty
	Public PreparerPrintTitle9 As String = String.Empty
	''' <summary>
	''' The suffixes run from 2 to 25 with no gaps for all nine field kinds. With unsuffixed slot
	''' one, that gives 25 slots and 9 × 25 = 225 preparer fields.
	''' </summary>
	Public PreparerPrintName10 As String = String.Empty
	Public PreparerSignature10 As String = String.Empty
	Public PreparerSignatureReport10 As String = String.Empty
	Public PreparerStreetNameAndNo10 As String = String.Empty
	Public PreparerCity10 As String = String.Empty
	Public PreparerState10 As String = String.Empty
	Public PreparerZipCode10 As String = String.Empty
	Public PreparerPrintNameFirst10 As String = String.Empty
	Public PreparerPrintTitle10 As String = String.Empty
	Public PreparerPrintName11 As String = String.Empty
	Public PreparerSignature11 As String = String.Empty
	Public PreparerSignatureReport11 As String = String.Empty
	Public PreparerStreetNameAndNo11 As String = String.Empty
	Public PreparerCity11 As String = String.Empty
	Public PreparerState11 As String = String.Empty
	Public PreparerZipCode11 As String = String.Empty
	Public PreparerPrintNameFirst11 As String = String.Empty
	Public PreparerPrintTitle11 As String = String.Empty
	Public PreparerPrintName12 As String = String.Empty
	Public PreparerSignature12 As String = String.Empty
	Public PreparerSignatureReport12 As String = String.Empty
	Public PreparerStreetNameAndNo12 As String = String.Empty
	Public PreparerCity12 As String = String.Empty
	Public PreparerState12 As String = String.Empty
	Public PreparerZipCode12 As String = String.Empty
	Public PreparerPrintNameFirst12 As String = String.Empty
	Public PreparerPrintTitle12 As String = String.Empty
	Public PreparerPrintName13 As String = String.Empty
	Public PreparerSignature13 As String = String.Empty
	Public PreparerSignatureReport13 As String = String.Empty
	Public PreparerStreetNameAndNo13 As String = String.Empty
	Public PreparerCity13 As String = String.Empty
	Public PreparerState13 As String = String.Empty
	Public PreparerZipCode13 As String = String.Empty
	Public PreparerPrintNameFirst13 As String = String.Empty
	Public PreparerPrintTitle13 As String = String.Empty
	Public PreparerPrintName14 As String = String.Empty
	Public PreparerSignature14 As String = String.Empty
	Public PreparerSignatureReport14 As String = String.Empty
	Public PreparerStreetNameAndNo14 As String = String.Empty
	Public PreparerCity14 As String = String.Empty
	Public PreparerState14 As String = String.Empty
	Public PreparerZipCode14 As String = String.Empty
	Public PreparerPrintNameFirst14 As String = String.Empty
	Public PreparerPrintTitle14 As String = String.Empty
	''' <summary>
	''' Any code that reaches slots by name needs all nine names for each number it uses. Adding a
	''' slot therefore means declaring all nine fields with the new suffix.
	''' </summary>
	Public PreparerPrintName15 As String = String.Empty
	Public PreparerSignature15 As String = String.Empty
	Public PreparerSignatureReport15 As String = String.Empty
	Public PreparerStreetNameAndNo15 As String = String.Empty
	Public PreparerCity15 As String = String.Empty
	Public PreparerState15 As String = String.Empty
	Public PreparerZipCode15 As String = String.Empty
	Public PreparerPrintNameFirst15 As String = String.Empty
	Public PreparerPrintTitle15 As String = String.Empty
	Public PreparerPrintName16 As String = String.Empty
	Public PreparerSignature16 As String = String.Empty
	Public PreparerSignatureReport16 As String = String.Empty
	Public PreparerStreetNameAndNo16 As String = String.Empty
	Public PreparerCity16 As String = String.Empty
	Public PreparerState16 As String = String.Empty
	Public PreparerZipCode16 As String = String.Empty
	Public PreparerPrintNameFirst16 As String = String.Empty
	Public PreparerPrintTitle16 As String = String.Empty
	Public PreparerPrintName17 As String = String.Empty
	Public PreparerSignature17 As String = String.Empty
	Public PreparerSignatureReport17 As String = String.Empty
	Public PreparerStreetNameAndNo17 As String = String.Empty
	Public PreparerCity17 As String = String.Empty
	Public PreparerState17 As String = String.Empty
	Public PreparerZipCode17 As String = String.Empty
	Public PreparerPrintNameFirst17 As String = String.Empty
	Public PreparerPrintTitle17 As String = String.Empty
	Public PreparerPrintName18 As String = String.Empty
	Public PreparerSignature18 As String = String.Empty
	Public PreparerSignatureReport18 As String = String.Empty
	Public PreparerStreetNameAndNo18 As String = String.Empty
	Public PreparerCity18 As String = String.Empty
	Public PreparerState18 As String = String.Empty
	Public PreparerZipCode18 As String = String.Empty
	Public PreparerPrintNameFirst18 As String = String.Empty
	Public PreparerPrintTitle18 As String = String.Empty
	Public PreparerPrintName19 As String = String.Empty
	Public PreparerSignature19 As String = String.Empty
	Public PreparerSignatureReport19 As String = String.Empty
	Public PreparerStreetNameAndNo19 As String = String.Empty
	Public PreparerCity19 As String = String.Empty
	Public PreparerState19 As String = String.Empty
	Public PreparerZipCode19 As String = String.Empty
	Public PreparerPrintNameFirst19 As String = String.Empty
	Public PreparerPrintTitle19 As String = String.Empty
	Public PreparerPrintName20 As String = String.Empty
	Public PreparerSignature20 As String = String.Empty
	Public PreparerSignatureReport20 As String = String.Empty
	Public PreparerStreetNameAndNo20 As String = String.Empty
	Public PreparerCity20 As String = String.Empty
	Public PreparerState20 As String = String.Empty
	Public PreparerZipCode20 As String = String.Empty
	Public PreparerPrintNameFirst20 As String = String.Empty
	Public PreparerPrintTitle20 As String = String.Empty
	Public PreparerPrintName21 As String = String.Empty
	Public PreparerSignature21 As String = String.Empty
	Public PreparerSignatureReport21 As String = String.Empty
	Public PreparerStreetNameAndNo21 As String = String.Empty
	Public PreparerCity21 As String = String.Empty
	Public PreparerState21 As String = String.Empty
	Public PreparerZipCode21 As String = String.Empty
	Public PreparerPrintNameFirst21 As String = String.Empty
	Public PreparerPrintTitle21 As String = String.Empty
	Public PreparerPrintName22 As String = String.Empty
	Public PreparerSignature22 As String = String.Empty
	Public PreparerSignatureReport22 As String = String.Empty
	Public PreparerStreetNameAndNo22 As String = String.Empty
	Public PreparerCity22 As String = String.Empty
	Public PreparerState22 As String = String.Empty
	Public PreparerZipCode22 As String = String.Empty
	Public PreparerPrintNameFirst22 As String = String.Empty
	Public PreparerPrintTitle22 As String = String.Empty
	Public PreparerPrintName23 As String = String.Empty
	Public PreparerSignature23 As String = String.Empty
	Public PreparerSignatureReport23 As String = String.Empty
	Public PreparerStreetNameAndNo23 As String = String.Empty
	Public PreparerCity23 As String = String.Empty
	Public PreparerState23 As String = String.Empty
	Public PreparerZipCode23 As String = String.Empty
	Public PreparerPrintNameFirst23 As String = String.Empty
	Public PreparerPrintTitle23 As String = String.Empty
	Public PreparerPrintName24 As String = String.Empty
	Public PreparerSignature24 As String = String.Empty
	Public PreparerSignatureReport24 As String = String.Empty
	Public PreparerStreetNameAndNo24 As String = String.Empty
	Public PreparerCity24 As String = String.Empty
	Public PreparerState24 As String = String.Empty
	Public PreparerZipCode24 As String = String.Empty
	Public PreparerPrintNameFirst24 As String = String.Empty
	Public PreparerPrintTitle24 As String = String.Empty
	''' <summary>
	''' Slot twenty-five is the last one. The class stores no count of slots in use, so the only way
	''' to tell a filled slot from a blank one is to compare its fields against String.Empty.
	''' </summary>
	Public PreparerPrintName25 As String = String.Empty
	Public PreparerSignature25 As String = String.Empty
	Public PreparerSignatureReport25 As String = String.Empty
	Public PreparerStreetNameAndNo25 As String = String.Empty
	Public PreparerCity25 As String = String.Empty
	Public PreparerState25 As String = String.Empty
	Public PreparerZipCode25 As String = String.Empty
	Public PreparerPrintNameFirst25 As String = String.Empty
	Public PreparerPrintTitle25 As String = String.Empty
	'----------------------------------------------------------------------------------------------------------------------------------------------------------------------------------------
End Class
End Namespace
