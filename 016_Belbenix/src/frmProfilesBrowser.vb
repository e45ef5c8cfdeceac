Option Strict Off
Imports System.Data.SqlClient
Imports TeltaTia

Partial Public Class frmProfilesBrowser
    Inherits WC_WindowsForm

    ''' <summary>
    ''' In the Windows Forms designer pattern, Dispose disposes this container and every component
    ''' added to it. A component created in code outside this container is not disposed with the
    ''' form.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "  Class Variables"
    ''' <summary>
    ''' Dim at class level means Private. This field and the other Dim fields below are reachable
    ''' only inside this class, across all of its partial files.
    ''' </summary>
    Dim mobj_ProfileMainForm As frmProfilesMain

    ''This variable will be set to false by default.
    ''However, if this form is called from another form where a lookup into the form is required, this 
    ''variable will be set to true.
    ''When it is true, the records browsed in the grid object on this from can only be selected to be returned
    ''to the calling form.

    ''This variable will hold this name of the calling form, who requested the lookup

    ''This variable will hold the names of the control on the calling form to be populated with the profile data 
    ''When the calling form calls this form to a lookup operation, it passes the name of the control on the calling form to be updated.
    ''When the operation is completed, this control will get populated with profile data systematically by conventions

    ''This variable indicates whether or not the form is set to allow multiple profiles to be returned.
    ''It will be set to true by default.

    ''This variable will hold the names of the fields selected to be returned to the calling form.
    ''Each selected field will be returned to the control name having same ordinal position in the mstr_CallingFormsControlToPopulate 
    ''array. 
    ''For eg, array element mstr_FieldsToReturn(0) = "first_name" will be returned to element mstr_CallingFormsControlToPopulate(0)= "txtFirstName"
    Dim mstr_FieldsToReturn() As String


    ''This variable will hold an array of profile ids to the passed to the calling form for creating record in other tables
    ''based on the array of profile ids and other options set by the user

    ''This variable will hold name of the folder where the web site resides in the server


    ''This variable is set to true by default for anaesthesiologist chapter, coz we always want to consider the 
    ''non anaesthesiology members and account for their number of units.


    ''This variable is set to true by default for anaesthesiologist chapter to provide the functionality of managing the use of the external id a key 
    ''when selecting profiles using the profile selector.

    ''This variable will hold the name of the field that will be used as an external id to identify a profile.

    ''This variable holds the list of default profiles ids that will get selected and marked on the profile selector

    ''This variable holds the reference to the control object for the hba profile selector

    ''this variable holds all settings associated with the datagrid

    ''this field is set to True when the Load sub is done with the required various initialization steps, at the startup of this Profile Selector

    ''this field is set to true, if the profile criteria is passed in from the invoker form..

    ''' <summary>
    ''' Declared Private and without WithEvents, so Handles clauses cannot bind to its events; they
    ''' must be attached with AddHandler. It is Nothing until code creates it.
    ''' </summary>
    Private _voterVoiceForm As ucProfileSelectorVoterVoiceTab

    ''A flag used to set the focus on to the relevant textbox/field object. This flag keeps the focus from going
    ''to the last added tab, when adding more than one tabs programatically (Q&D method to avoid unwanted focus)

    ''Flag that helps determine if the addition of custom fields to the profile field drop down has alreay happened or not

    ''Member-Activity and Event tab related variables

#End Region
End Class
