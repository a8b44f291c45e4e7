Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    '''  A strongly-typed resource class for the program's message texts (MessageStrings.resx).
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module MessageStrings

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("GarroNia.MessageStrings", GetType(MessageStrings).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property App_General_NoCategory() As String
            Get
                Return ResourceManager.GetString("App_General_NoCategory", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property App_General_NoName() As String
            Get
                Return ResourceManager.GetString("App_General_NoName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property App_General_SP1Files() As String
            Get
                Return ResourceManager.GetString("App_General_SP1Files", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property App_Study_CannotProceedUntilSaved() As String
            Get
                Return ResourceManager.GetString("App_Study_CannotProceedUntilSaved", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property App_Version() As String
            Get
                Return ResourceManager.GetString("App_Version", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property General_Error_ProcessStart() As String
            Get
                Return ResourceManager.GetString("General_Error_ProcessStart", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Trial_PeriodTimeLeft() As String
            Get
                Return ResourceManager.GetString("Trial_PeriodTimeLeft", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExportToHTML_Exporting() As String
            Get
                Return ResourceManager.GetString("frmExportToHTML_Exporting", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExport_SizeA4() As String
            Get
                Return ResourceManager.GetString("frmExport_SizeA4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExport_SizeA5() As String
            Get
                Return ResourceManager.GetString("frmExport_SizeA5", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExport_SizeA6() As String
            Get
                Return ResourceManager.GetString("frmExport_SizeA6", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExport_SizeA7() As String
            Get
                Return ResourceManager.GetString("frmExport_SizeA7", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmExport_UserDefined() As String
            Get
                Return ResourceManager.GetString("frmExport_UserDefined", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmFreeEditionLimitations_StartTrialRequest() As String
            Get
                Return ResourceManager.GetString("frmFreeEditionLimitations_StartTrialRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_AutoSave_Request() As String
            Get
                Return ResourceManager.GetString("frmMain_AutoSave_Request", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Downloads_DownloadAlreadyExists() As String
            Get
                Return ResourceManager.GetString("frmMain_Downloads_DownloadAlreadyExists", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Editor_Paste_FailedToPasteImage() As String
            Get
                Return ResourceManager.GetString("frmMain_Editor_Paste_FailedToPasteImage", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Editor_Paste_FailedToPasteText() As String
            Get
                Return ResourceManager.GetString("frmMain_Editor_Paste_FailedToPasteText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Editor_Paste_RTFTooLarge() As String
            Get
                Return ResourceManager.GetString("frmMain_Editor_Paste_RTFTooLarge", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Error_CannotLoadDownloadsFile() As String
            Get
                Return ResourceManager.GetString("frmMain_Error_CannotLoadDownloadsFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Error_CannotSaveDownloadsFile() As String
            Get
                Return ResourceManager.GetString("frmMain_Error_CannotSaveDownloadsFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_FileTitle_Request() As String
            Get
                Return ResourceManager.GetString("frmMain_FileTitle_Request", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_FolderNoChangedResetFolderDroppingDate() As String
            Get
                Return ResourceManager.GetString("frmMain_FolderNoChangedResetFolderDroppingDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_General_QuitAndRunSetupRequest() As String
            Get
                Return ResourceManager.GetString("frmMain_General_QuitAndRunSetupRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Import_WrongFileFormat() As String
            Get
                Return ResourceManager.GetString("frmMain_Import_WrongFileFormat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_ImportingFile() As String
            Get
                Return ResourceManager.GetString("frmMain_ImportingFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_NewsBrowser_Disabled() As String
            Get
                Return ResourceManager.GetString("frmMain_NewsBrowser_Disabled", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_PrintExportMsg() As String
            Get
                Return ResourceManager.GetString("frmMain_PrintExportMsg", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_ShufflePrompt() As String
            Get
                Return ResourceManager.GetString("frmMain_ShufflePrompt", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Study_FolderCount() As String
            Get
                Return ResourceManager.GetString("frmMain_Study_FolderCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Study_FolderDueCount() As String
            Get
                Return ResourceManager.GetString("frmMain_Study_FolderDueCount", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Study_FolderNo() As String
            Get
                Return ResourceManager.GetString("frmMain_Study_FolderNo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Study_NoCardsAvailable() As String
            Get
                Return ResourceManager.GetString("frmMain_Study_NoCardsAvailable", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_Study_RecentFolderEmpty() As String
            Get
                Return ResourceManager.GetString("frmMain_Study_RecentFolderEmpty", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmMain_TasksInTotal() As String
            Get
                Return ResourceManager.GetString("frmMain_TasksInTotal", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_CannotDeleteAllCards() As String
            Get
                Return ResourceManager.GetString("frmManager_CannotDeleteAllCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_DeleteCardsRequest() As String
            Get
                Return ResourceManager.GetString("frmManager_DeleteCardsRequest", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_DeletingCards() As String
            Get
                Return ResourceManager.GetString("frmManager_DeletingCards", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_NoItemsSelected() As String
            Get
                Return ResourceManager.GetString("frmManager_NoItemsSelected", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_PleaseChooseATargetFile() As String
            Get
                Return ResourceManager.GetString("frmManager_PleaseChooseATargetFile", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmManager_SourceAndDestinationIdentical_Error() As String
            Get
                Return ResourceManager.GetString("frmManager_SourceAndDestinationIdentical_Error", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmSearchDocuments_MatchesFound() As String
            Get
                Return ResourceManager.GetString("frmSearchDocuments_MatchesFound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmTags_InvalidTagName() As String
            Get
                Return ResourceManager.GetString("frmTags_InvalidTagName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property frmTags_TagsInTotal() As String
            Get
                Return ResourceManager.GetString("frmTags_TagsInTotal", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
