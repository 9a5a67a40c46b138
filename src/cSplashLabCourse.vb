' Shows a startup form that makes sure the running executable's configuration file exists, writing
' a built-in default when it is missing, and then lists the numbered lab course section groups it
' can find so the user can pick one. Data moves in one direction: the file on disk becomes a
' Configuration object, the object's declared group names fill the list box, and the selected name
' is copied into the shared ConfigName field before FrmMain is shown. The Load handler must finish
' first, because it owns the enable state of the only button that continues. This import lets
' ConfigurationUserLevel be written without its namespace.
Imports System.Configuration

''' <summary>
''' This is the code half of the partial form class; the labels, list box and button it uses are
''' created by InitializeComponent in the designer half. NotInheritable means the Load sequence and
''' the Proceed handler cannot be overridden, so the order of steps here (configuration check, list
''' fill, selection, button enable) is the only path from startup to FrmMain. The form has no
''' control box, no minimize or maximize buttons and is not shown in the taskbar, so cmdProceed is
''' the only control in the form itself that leads onward.
''' </summary>
Public NotInheritable Class cSplashLabCourse

    ''' <summary>
    ''' Holds the name of the chosen section group, such as LAB_COURSE_3, not the human-readable
    ''' GENERAL Description. It is Nothing until cmdProceed is clicked, and it is assigned only in
    ''' cmdProceed_Click. Because it is Shared, code elsewhere can read it through the class name
    ''' without a reference to this form instance. Under that group name the default file nests
    ''' GENERAL plus PORT_D and PORT_B, each port holding PIN_0 to PIN_7, so a pin's settings live
    ''' under a path like LAB_COURSE_3/PORT_B/PIN_2.
    ''' </summary>
    Public Shared ConfigName As String

    ''' <summary>
    ''' Runs once, before the form is first shown, and does all of its work in a fixed order:
    ''' display texts, configuration file check and possible rebuild, list fill, first-item
    ''' selection, button enable. The order matters because the list can only be filled from a
    ''' configuration object that already reflects the file on disk, and the button is enabled only
    ''' after a selection exists. The version line uses the design-time text "Version {0}.{1:00}" as
    ''' its format string, so Major 2 and Minor 3 produce "Version 2.03", and Minor 12 produces
    ''' "Version 2.12".
    ''' </summary>
    Private Sub cSplashLabCourse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set up the dialog text at runtime according to the application's assembly information.  

        'Application title
        Me.ApplicationTitle.Text = My.Application.Info.Title

        'Format the version information using the text set into the Version control at design time as the
        '  formatting string.  This allows for effective localization if desired.
        Me.Version.Text = System.String.Format(Me.Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor)

        'Copyright info
        Me.Copyright.Text = My.Application.Info.Copyright

        ' Opens the configuration that belongs to the running executable itself rather than any
        ' per-user file, and FilePath is the path of that executable's .config file. The object
        ' reflects the file as it was when opened, so if the file is written afterwards this
        ' object does not see the new content; that is why it is opened again after a rebuild. If
        ' the file does not exist, the object is still returned, just without the lab course
        ' section groups, and its FilePath is what the existence check below uses.
        Dim objConfig As System.Configuration.Configuration = System.Configuration.ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)

        ' Keeps Proceed unusable while setup runs. It is switched back on only at the end of Load,
        ' so if anything below throws before that point the button stays disabled and ConfigName
        ' can never be set from this form.
        Me.cmdProceed.Enabled = False

        ' Existence is tested by actually opening the file for reading. Only FileNotFoundException
        ' leads to the rebuild; any other exception from the open, for example a missing
        ' directory, a locked file or denied access, lands in the empty general Catch and Load
        ' carries on with objConfig as first opened. A file that exists but lacks some or all
        ' LAB_COURSE groups is left as it is and never merged with the defaults. An exception
        ' thrown inside the FileNotFoundException handler, for instance when Save cannot write to
        ' the folder, is not caught by the following Catch clause and leaves Load.
        Try
            'check the existence of configfile
            Dim fs As System.IO.FileStream = IO.File.OpenRead(objConfig.FilePath)
            ' The stream only proves that the file can be opened, and no bytes are read from it.
            ' Closing it at once releases this process's handle before the configuration system
            ' reads the file. When this line is reached, control skips both Catch clauses.
            ' objConfig then keeps the instance opened before the Try and is never reopened, so an
            ' existing file is listed exactly as it stands on disk.
            fs.Close()
        Catch ex As System.IO.FileNotFoundException
            'reconstruct the configfile
            Dim configXmlDoc1 As New System.Configuration.ConfigXmlDocument
            ' With PreserveWhitespace off, whitespace-only text between elements is dropped while
            ' loading and XmlDocument.Save writes the document with its own indentation. The tabs
            ' and spaces of the literal therefore do not carry into the file, and the saved layout
            ' is regular regardless of how the literal is indented.
            configXmlDoc1.PreserveWhitespace = False
            ' The literal is a complete default configuration. Its configSections, which .NET
            ' requires as the first child of configuration, declares 17 section groups
            ' LAB_COURSE_1 to LAB_COURSE_17, each with a GENERAL section and PORT_D and PORT_B
            ' subgroups holding PIN_0 to PIN_7, all read by NameValueSectionHandler. Each declared
            ' group has a matching data element with add key/value pairs for Description, and per
            ' pin Direction, Operation, Value, Description and Tooltip. Adding an exercise needs
            ' both a declaration and a data element, numbered as LAB_COURSE_18 with no gap, or the
            ' listing loop stops early. Malformed XML makes LoadXml throw before anything is
            ' saved.
            configXmlDoc1.LoadXml("<?xml version=""1.0"" encoding=""utf-8"" ?>
<configuration>
  <configSections>
<sectionGroup name=""LAB_COURSE_1"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_2"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_3"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_4"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_5"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_6"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_7"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_8"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_9"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_10"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_11"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_12"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_13"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_14"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_15"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_16"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
<sectionGroup name=""LAB_COURSE_17"">
	<section name=""GENERAL"" type=""System.Configuration.NameValueSectionHandler"" />
		<sectionGroup name=""PORT_D"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>
		<sectionGroup name=""PORT_B"">
		  <section name=""PIN_0"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_1"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_2"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_3"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_4"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_5"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_6"" type=""System.Configuration.NameValueSectionHandler"" />
		  <section name=""PIN_7"" type=""System.Configuration.NameValueSectionHandler"" />
		</sectionGroup>	
   </sectionGroup>
  </configSections>
  <system.diagnostics>
	  <sources>
		  <!-- This section defines the logging configuration for My.Application.Log -->
		  <source name=""DefaultSource"" switchName=""DefaultSwitch"">
		  <listeners>
		  <add name=""FileLog""/>
		  <!-- Uncomment the below section to write to the Application Event Log -->
		  <!--<add name=""EventLog""/>-->
		  </listeners>
		  </source>
	  </sources>
	  <switches>
		  <add name=""DefaultSwitch"" value=""Information"" />
	  </switches>
	  <sharedListeners>
		  <add name=""FileLog"" 
		type=""Microsoft.VisualBasic.Logging.FileLogTraceListener, Microsoft.VisualBasic, Version=8.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a, processorArchitecture=MSIL"" 
		initializeData=""FileLogWriter""/>
		  <!-- Uncomment the below section and replace APPLICATION_NAME with the name of your application to write to the Application Event Log -->
		  <!--<add name=""EventLog"" type=""System.Diagnostics.EventLogTraceListener"" initializeData=""APPLICATION_NAME""/> -->
	  </sharedListeners>
  </system.diagnostics>
<!-- BASYS2 IO PIN MAPPING  (BASYS2 PMOD PIN -> Atmel port)   -->
<!-- JP1-1:	PB.0 -->
<!-- JP1-2:	PB.1 -->
<!-- JP1-3:	PB.2 -->
<!-- JP1-4:	PB.3 -->
<!-- JP1-5:	GND  -->
<!-- JP1-6:	N/C  -->
<!-- JP2-1:	PB.7 -->
<!-- JP2-2:	PD.0 -->
<!-- JP2-3:	PD.1 -->
<!-- JP2-4:	PD.2 -->
<!-- JP2-5:	GND  -->
<!-- JP2-6:	N/C  -->
<!-- JP3-1:	PD.3 -->
<!-- JP3-2:	PD.5 -->
<!-- JP3-3:	PD.4 -->
<!-- JP3-4:	PD.6 -->
<!-- JP3-5:	GND  -->
<!-- JP3-6:	N/C  -->
<!-- JP4-1:	PD.7 -->
<!-- JP4-2:	PB.4 -->
<!-- JP4-3:	PB.5 -->
<!-- JP4-4:	PB.6 -->
<!-- JP4-5:	GND  -->
<!-- JP4-6:	N/C  -->
<!-- REVERSE (Atmel port -> BASYS2 PMOD PIN) BASYS2 IO PIN MAPPING -->
<!--	PB.0	JP1-1:	-->
<!--	PB.1	JP1-2:	-->
<!--	PB.2	JP1-3:	-->
<!--	PB.3	JP1-4:	-->
<!--	PB.4	JP4-2:	-->
<!--	PB.5	JP4-3:	-->
<!--	PB.6	JP4-4:	-->
<!--	PB.7	JP2-1:	-->
<!--	PD.0	JP2-2:	-->
<!--	PD.1	JP2-3:	-->
<!--	PD.2	JP2-4:	-->
<!--	PD.3	JP3-1:	-->
<!--	PD.4	JP3-3:	-->
<!--	PD.5	JP3-2:	-->
<!--	PD.6	JP3-4:	-->
<!--	PD.7	JP4-1:	-->
<!--	GND		JP1-5:	-->
<!--	GND		JP2-5:	-->
<!--	GND		JP3-5:	-->
<!--	GND		JP4-5:	-->
<!--	N/C		JP1-6:	-->
<!--	N/C		JP2-6:	-->
<!--	N/C		JP3-6:	-->
<!--	N/C		JP4-6:	-->
<!--		UVODNA VAJA		-->
<LAB_COURSE_1>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 0 Uvodna Vaja"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""B"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""C"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_1>
<!--		VAJA 1		 -->
<!--		Vaja 1_1		   -->
<LAB_COURSE_2>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 1.1"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""B"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_2>
<!--		Vaja 1_2		   -->
<LAB_COURSE_3>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 1.2"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_0"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_1"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_2"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""B"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_0"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_1"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""C"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_3>
<!--		Vaja 1_3		   -->
<LAB_COURSE_4>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 1.3"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_0"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_1"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""A_2"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_0"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_1"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_2"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_3"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_4>
<!--		Vaja 1_5		   -->
<LAB_COURSE_5>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 1.5"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X1"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X2"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X3"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X4"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""f"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_5>
<!--		Vaja 1_6		   -->
<LAB_COURSE_6>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 1.6"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X_0"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X_1"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X_2"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""X_3"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_0"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_1"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""S_2"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_6>
<!--		 VAJA 2		-->
<!--		Vaja 2_1		   -->
<LAB_COURSE_7>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 2.1"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""DIGIT_3"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""DIGIT_2"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""DIGIT_1"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""DIGIT_0"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""BIN_3"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""BIN_2"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""BIN_1"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""BIN_0"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""1"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_7>
<!--		Vaja 2_2		   -->
<LAB_COURSE_8>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 2.2"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CLK"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""Q_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""Q_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""Q_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
	   <add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""Q_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_8>
<!--		Vaja 2_3		   -->
<LAB_COURSE_9>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 2.3"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DATA_3"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DATA_2"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DATA_1"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DATA_0"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CLK"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
	   <add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_9>
<!--		Vaja 2_6		   -->
<LAB_COURSE_10>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 2.6"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIGIT_SHIFT"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_7"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_6"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_5"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_4"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
	   <add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""DIP_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_10>
<!--		 VAJA 3		-->
<!--		Vaja 3_2		   -->
<LAB_COURSE_11>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 3.2"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CLK"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""S_IN"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT0"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT1"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT2"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT3"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT4"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT5"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT6"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""P_OUT7"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_11>
<!--		Vaja 3_3		   -->
<LAB_COURSE_12>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 3.3"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""RCO"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CLK"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<!--Direction can be set either to Output or Output (case insensitive).-->
		<add key=""Direction"" value=""Output"" />
		<!--Operation can be set either to Switch or Button (case insensitive). Only valid, when direction is Output.-->
		<add key=""Operation"" value=""Switch"" />
		<!--Value (only relevant, when set to PD Output) can be set either to 0 or 1.-->
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nRST"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR0"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR1"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR2"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR3"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR4"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR5"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR6"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CTR7"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_12>
<!--		Vaja 3_4		   -->
<LAB_COURSE_13>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 3.4"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_NEW"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<!--Direction can be set either to Output or Output (case insensitive).-->
		<add key=""Direction"" value=""Output"" />
		<!--Operation can be set either to Switch or Button (case insensitive). Only valid, when direction is Output.-->
		<add key=""Operation"" value=""Switch"" />
		<!--Value (only relevant, when set to PD Output) can be set either to 0 or 1.-->
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_7"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_6"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_5"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_4"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_13>
<!--		Vaja 3_5		   -->
<LAB_COURSE_14>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 3.5"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_NEW"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Button"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PD7"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_7"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_6"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_5"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_4"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""PS2_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_14>
<!--		 VAJA 4		-->
<!--		Vaja 4_1		   -->
<LAB_COURSE_15>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 4.1"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""A_3"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""A_2"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""A_1"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""A_0"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""S_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""S_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""S_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""S_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_15>
<!--		Vaja 4_3		   -->
 <LAB_COURSE_16>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 4.3"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nRST"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""CLK_OUT"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_16>
<!--		 VAJA 5		-->
<!--		Vaja 5_2		   -->
<LAB_COURSE_17>
	<GENERAL>
	  <add key=""Description"" value=""Vaja 5.2"" />
	</GENERAL>
	<PORT_D>
	  <PIN_0>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PD button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nX"" />
		<add key=""Tooltip"" value=""PD button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nRST"" />
		<add key=""Tooltip"" value=""PD button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Output"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nTRIGGER"" />
		<add key=""Tooltip"" value=""PD button channel 8"" />
	  </PIN_7>
	</PORT_D>
	<PORT_B>
	  <PIN_0>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 1"" />
	  </PIN_0>
	  <PIN_1>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 2"" />
	  </PIN_1>
	  <PIN_2>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""NC"" />
		<add key=""Tooltip"" value=""PB button channel 3"" />
	  </PIN_2>
	  <PIN_3>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""nY"" />
		<add key=""Tooltip"" value=""PB button channel 4"" />
	  </PIN_3>
	  <PIN_4>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""State_C_3"" />
		<add key=""Tooltip"" value=""PB button channel 5"" />
	  </PIN_4>
	  <PIN_5>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""State_C_2"" />
		<add key=""Tooltip"" value=""PB button channel 6"" />
	  </PIN_5>
	  <PIN_6>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""State_C_1"" />
		<add key=""Tooltip"" value=""PB button channel 7"" />
	  </PIN_6>
	  <PIN_7>
		<add key=""Direction"" value=""Input"" />
		<add key=""Operation"" value=""Switch"" />
		<add key=""Value"" value=""0"" />
		<add key=""Description"" value=""State_C_0"" />
		<add key=""Tooltip"" value=""PB button channel 8"" />
	  </PIN_7>
	</PORT_B>
  </LAB_COURSE_17>
  </configuration>
")
            ' Writes the default document to the same path the existence check failed to open,
            ' creating the file next to the executable. This only succeeds if the process may
            ' write to that folder; otherwise Save throws, and since the throw happens inside this
            ' Catch clause it is not handled by the general Catch below and leaves Load before the
            ' list is filled. Nothing is saved when the file was found, so an existing file, even
            ' an incomplete one, is never overwritten here.
            configXmlDoc1.Save(objConfig.FilePath)
            ' Create configuration object after appConfig file update (This allows app to run on first try after configFile was missing.. configFile is generated which is OK)
            objConfig = System.Configuration.ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.None)
            ' Mono's ConfigurationManager.GetSection keeps the file as read at start-up, before it
            ' was rebuilt, and its RefreshSection does nothing; dropping that copy makes it read the
            ' rebuilt file.
            Dim ConfigSystem As Object = GetType(System.Configuration.ConfigurationManager).GetProperty("ConfigurationSystem", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing)
            ' This line only has an effect where the object returned above has a non-public
            ' instance field named cfg; setting it to Nothing discards the copy held from
            ' start-up. The objConfig reopened a few lines earlier is what the listing loop below
            ' uses. Clearing the cached copy concerns later reads made through
            ' ConfigurationManager.GetSection. Both reflection lookups run inside the
            ' FileNotFoundException handler, so they happen only on the run that rebuilt the file.
            ' Any exception they raise is not handled by the following Catch clause.
            ConfigSystem.GetType().GetField("cfg", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(ConfigSystem, Nothing)
        Catch ex As Exception
        End Try

        ' The counter starts at 1 because the default file numbers its groups from LAB_COURSE_1; a
        ' file whose groups start at LAB_COURSE_0 or LAB_COURSE_2 would produce an empty list.
        ' UInteger suits a count that only ever increases from 1.
        Dim secNumber As UInteger = 1
        ' Clearing first makes the list hold exactly the names found in this pass, in probe order,
        ' so the index 0 selected below always refers to LAB_COURSE_1 when any group is found at
        ' all.
        Me.lstLabCourseConfigs.Items.Clear()
        ' SectionGroups returns Nothing for a name that is not declared, and the loop stops at the
        ' first such name. With the default file it finds LAB_COURSE_1 to LAB_COURSE_17, then
        ' stops when LAB_COURSE_18 is Nothing, listing 17 entries. If a file declared groups 1, 2
        ' and 4, only two entries would appear, because the probe ends at 3. Only top-level groups
        ' are probed, so the nested PORT_D and PORT_B groups never appear in the list.
        While objConfig.SectionGroups("LAB_COURSE_" & secNumber.ToString()) IsNot Nothing
            ' The entry added is the group name itself rather than its GENERAL Description, so the
            ' text the user picks is exactly the key later stored in ConfigName and can be used
            ' directly to look up that group in the configuration.
            Me.lstLabCourseConfigs.Items.Add("LAB_COURSE_" & secNumber.ToString())
            ' Advancing by exactly one keeps the probe sequential, which is what gives the
            ' gap-stops-the-list behaviour described on the loop condition.
            secNumber += 1
        End While

        ' Preselecting the first entry means SelectedItem already has a value when cmdProceed is
        ' clicked, so ConfigName is never assigned Nothing through an unselected list in the
        ' ordinary flow. When no group was found the list is empty: the user is told so and the
        ' form, which has no control box, closes and ends the program.
        If Me.lstLabCourseConfigs.Items.Count = 0 Then
            ' This is reached when the probe found no LAB_COURSE_1 group. An existing file that
            ' declares only LAB_COURSE_2 onward ends up here too, because the probe gives up at 1.
            ' So does a run where opening the file failed with an exception other than
            ' FileNotFoundException and the first, group-less configuration object was kept.
            ' Showing objConfig.FilePath tells the user which file was examined. The message box
            ' is modal, so Close runs only after OK is pressed.
            MessageBox.Show("No lab course (LAB_COURSE_1) found in " & objConfig.FilePath, "Lab course configuration", MessageBoxButtons.OK)
            ' The form is closed from inside its own Load handler. At this point cmdProceed is
            ' still disabled from the start of Load, and ConfigName has never been assigned, so no
            ' lab course name reaches any other code on this path.
            Me.Close()
            ' Leaving here is required and not just tidy. Falling through would set SelectedIndex
            ' to 0 on an empty list, which the ListBox rejects with an
            ' ArgumentOutOfRangeException. It would also enable cmdProceed, so a click would store
            ' no valid group name.
            Exit Sub
        End If
        ' Because the probe starts at 1 and adds names in order, index 0 always holds LAB_COURSE_1
        ' here. With the default file, SelectedItem is therefore LAB_COURSE_1 until the user picks
        ' another entry. The line runs only when the count check above found at least one item, so
        ' the index is always in range.
        Me.lstLabCourseConfigs.SelectedIndex = 0


        ' Reaching this line means at least one group was listed and the first one is selected, so
        ' enabling Proceed here ties the button's availability to a valid choice existing.
        Me.cmdProceed.Enabled = True

    End Sub

    ''' <summary>
    ''' The only handler that moves the program past the splash screen. It depends on Load having
    ''' selected an entry, and it must store the choice before showing FrmMain so that anything
    ''' reading ConfigName while that form loads already sees the chosen group name.
    ''' </summary>
    Private Sub cmdProceed_Click(sender As Object, e As EventArgs) Handles cmdProceed.Click
        ' SelectedItem is an Object holding the string added during Load, so with the default file
        ' and no change by the user the value stored is LAB_COURSE_1; picking the third entry
        ' stores LAB_COURSE_3.
        ConfigName = Me.lstLabCourseConfigs.SelectedItem
        ' The splash form is hidden rather than closed, so this form instance stays alive while
        ' FrmMain is in use.
        Me.Hide()
        ' Show is not modal, so this handler returns immediately after FrmMain appears and the
        ' splash form takes no further part in the program's flow.
        FrmMain.Show()
    End Sub

End Class
