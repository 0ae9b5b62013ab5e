Option Strict Off
Option Explicit On

Partial Public Class dsReport
    Inherits Global.System.Data.DataSet
    
    Partial Public Class dtFormI9Row
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerState() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerStateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerState' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerZipCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerZipCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerZipCode' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerZipCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerOfficeCode() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerOfficeCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerOfficeCode' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerOfficeCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerIdentificationNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerIdentificationNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerIdentificationNumber' in table 'dtFormI9' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerIdentificationNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerBusinessNameComplete() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerBusinessNameCompleteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerBusinessNameComplete' in table 'dtFormI9' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerBusinessNameCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerAddressNameComplete() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerAddressNameCompleteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerAddressNameComplete' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerAddressNameCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerUseInReport() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerUseInReportColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerUseInReport' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerUseInReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerUseInReport() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerUseInReportColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerUseInReport' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerUseInReportColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployeeSignatureReportNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployeeSignatureReportNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeeSignatureReportNew' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployeeSignatureReportNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerSignatureReportNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerSignatureReportNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerSignatureReportNew' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerSignatureReportNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerSignatureReportNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerSignatureReportNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerSignatureReportNew' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerSignatureReportNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerPrintNameFirst() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerPrintNameFirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerPrintNameFirst' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerPrintNameFirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property EmployerPrintNameFirst() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmployerPrintNameFirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployerPrintNameFirst' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmployerPrintNameFirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property chkCitizen() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.chkCitizenColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkCitizen' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.chkCitizenColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1ForeignPassportNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S1ForeignPassportNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1ForeignPassportNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S1ForeignPassportNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1CountryOfIssuance() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S1CountryOfIssuanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1CountryOfIssuance' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S1CountryOfIssuanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R_S2ListADocTitle2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.R_S2ListADocTitle2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_S2ListADocTitle2' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.R_S2ListADocTitle2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property R_S2ListADocTitle3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.R_S2ListADocTitle3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'R_S2ListADocTitle3' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.R_S2ListADocTitle3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListAIssuingAuthority2() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListAIssuingAuthority2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListAIssuingAuthority2' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListAIssuingAuthority2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListAIssuingAuthority3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListAIssuingAuthority3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListAIssuingAuthority3' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListAIssuingAuthority3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListADocNo3() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListADocNo3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListADocNo3' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListADocNo3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S2ListADocExpirationDate3() As Date
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S2ListADocExpirationDate3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S2ListADocExpirationDate3' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S2ListADocExpirationDate3Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3NewNameFirst() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3NewNameFirstColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3NewNameFirst' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3NewNameFirstColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S3NewNameMiddle() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S3NewNameMiddleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S3NewNameMiddle' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S3NewNameMiddleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property chkAlienAuthorizedToWork() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.chkAlienAuthorizedToWorkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'chkAlienAuthorizedToWork' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.chkAlienAuthorizedToWorkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1ResidentAlienDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S1ResidentAlienDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1ResidentAlienDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S1ResidentAlienDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property S1I94AdmissionNumber() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.S1I94AdmissionNumberColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'S1I94AdmissionNumber' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.S1I94AdmissionNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property strUSLogo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.strUSLogoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strUSLogo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.strUSLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property strStopLogo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.strStopLogoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'strStopLogo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.strStopLogoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Email' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PhoneNo() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PhoneNoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PhoneNo' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PhoneNoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property dtmCreatedDate() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.dtmCreatedDateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dtmCreatedDate' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.dtmCreatedDateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerPrintNameComplete() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerPrintNameCompleteColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerPrintNameComplete' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerPrintNameCompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerPrintNameNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerPrintNameNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerPrintNameNew' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerPrintNameNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerPrintNameFirstNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerPrintNameFirstNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerPrintNameFirstNew' in table 'dtFormI9' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerPrintNameFirstNewColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
        Public Property PreparerStreetNameAndNoNew() As String
            Get
                Try 
                    Return CType(Me(Me.tabledtFormI9.PreparerStreetNameAndNoNewColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreparerStreetNameAndNoNew' in table 'dtFormI9' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tabledtFormI9.PreparerStreetNameAndNoNewColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
