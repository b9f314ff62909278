' Routes the main form's menu choices to the program's other forms. Most table-editing items
' follow one path: they load the Main form without leaving it on screen, set the globals
' sccodeapplicable and edittablename, then show and focus the shared controltable1 editor, which
' picks up those globals. The wizard and the local and central update items share the same preload
' but set no globals. Report, leave, staff and sync items skip the preload and only show their own
' form, and every repaint of this form is drawn by the shared formback routine.
Option Explicit On
Imports excel = Microsoft.Office.Interop.Excel ' add .net (Microsoft Excel 14.0 Object Library) reference under 'Projects'
Imports Microsoft.Office.Interop.Outlook
Imports System.Drawing.Printing
Imports System
Imports System.Data.SqlClient
Partial Public Class Mainfrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the Phasenames table in the shared editor. The other table handlers repeat these same
    ''' four steps and differ only in the table name and the flag value.
    ''' </summary>
    Private Sub PhasenamesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhasenamesToolStripMenuItem.Click
        ' With a default form instance, Show creates the form and runs its Load event, and the
        ' Hide right after keeps it off screen. Later clicks reuse that instance, so its Load runs
        ' only the first time.
        Main.Show()
        Main.Hide()
        ' Off here and for Phaseplancode and Staffdetails, and True for every other table. Because
        ' it is a global that keeps the last click's value, each new table handler has to set it
        ' explicitly.
        sccodeapplicable = False
        edittablename = "Phasenames"
        ' Both globals are assigned before Show. If controltable1 is already open, Show does not
        ' raise its Load event again; its Paint, as it comes forward, sets it up for the new table.
        controltable1.Show()
        ' Focus sends keyboard input to the editor, including when it was already open behind this
        ' form and Show alone would leave it unchanged.
        controltable1.Focus()
    End Sub

    ''' <summary>
    ''' Same path as Phasenames, with the flag also off.
    ''' </summary>
    Private Sub PhaseplancodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PhaseplancodeToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = False

        edittablename = "Phaseplancode"
        controltable1.Show()
        controltable1.Focus()
    End Sub


    ''' <summary>
    ''' Opens Batchlotdetail with the flag on. This is the first of the handlers that set it to
    ''' True.
    ''' </summary>
    Private Sub BatchlotdetailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchlotdetailToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Batchlotdetail"
        controltable1.Show()
        controltable1.Focus()

    End Sub

    Private Sub SlotsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotsToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Slot"
        controltable1.Show()
        controltable1.Focus()

    End Sub


    Private Sub BatchdetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchdetailsToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Batchdetails"
        controltable1.Show()
        controltable1.Focus()


    End Sub

    Private Sub VenuesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VenuesToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Venues"
        controltable1.Show()
        controltable1.Focus()

    End Sub

    ''' <summary>
    ''' Staffdetails is the third table that opens with the flag off.
    ''' </summary>
    Private Sub StaffdetailsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffdetailsToolStripMenuItem1.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = False

        edittablename = "Staffdetails"

        controltable1.Show()
        controltable1.Focus()


    End Sub

    Private Sub FacultybatchassociationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacultybatchassociationToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Facultybatchassociation"
        controltable1.Show()
        controltable1.Focus()


    End Sub

    Private Sub ActivitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActivitiesToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Activities"
        controltable1.Show()
        controltable1.Focus()

    End Sub

    ''' <summary>
    ''' The Calendar menu item edits the Batchcontrols table, not a table named Calendar, so menu
    ''' text and table name do not match here.
    ''' </summary>
    Private Sub CalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalendarToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Batchcontrols"
        controltable1.Show()
        controltable1.Focus()

    End Sub

    ''' <summary>
    ''' Preloads Main like the table handlers but sets neither global, so the wizard sees whatever
    ''' values an earlier click left behind.
    ''' </summary>
    Private Sub CreationModuleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreationModuleToolStripMenuItem.Click

        Main.Show()
        Main.Hide()

        Ttwizard1.Show()


    End Sub

    Private Sub Mainfrm_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Hands the form and the paint arguments to formback on every repaint, so the background
        ' is redrawn after each resize or uncover.
        formback(Me, e)
    End Sub

    Private Sub CircularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CircularToolStripMenuItem.Click
        ' This and the leave, report, sync and staff handlers below open their form directly,
        ' without preloading Main.
        StaffCircular.Show()
    End Sub

    ''' <summary>
    ''' Preloads Main before opening the local update form, the same as the table handlers but
    ''' without setting globals.
    ''' </summary>
    Private Sub UpdateLocalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateLocalToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        local.Show()
    End Sub

    ''' <summary>
    ''' Same preload before the central update form.
    ''' </summary>
    Private Sub UpdateCentralToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateCentralToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        Central.Show()
    End Sub

    Private Sub LeaveApplicationEntryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveApplicationEntryToolStripMenuItem1.Click
        LeaveApplication.Show()
    End Sub

    Private Sub LeaveApplicationReportToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeaveApplicationReportToolStripMenuItem1.Click
        LeaveApplicationRep.Show()
    End Sub


    ''' <summary>
    ''' Slotlot opens with the flag on, the same as Slot.
    ''' </summary>
    Private Sub SlotlotsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlotlotsToolStripMenuItem.Click
        Main.Show()
        Main.Hide()
        sccodeapplicable = True

        edittablename = "Slotlot"
        controltable1.Show()
        controltable1.Focus()

    End Sub


    ''' <summary>
    ''' Opened directly, with no Main preload and no globals set.
    ''' </summary>
    Private Sub SyncToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyncToolStripMenuItem.Click
        BatchDetailsSync.Show()
    End Sub

    Private Sub CentreHeadToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentreHeadToolStripMenuItem.Click
        CentreHeadRep.Show()
    End Sub

    Private Sub FacultyHouseToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacultyHouseToolStripMenuItem.Click
        FacultyHouseRep.Show()
    End Sub

    Private Sub BatchHouseToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchHouseToolStripMenuItem.Click
        BatchHouseRep.Show()
    End Sub

    Private Sub FacultywiseCrossTabToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FacultywiseCrossTabToolStripMenuItem.Click
        FacultywiseCrossTabRep.Show()
    End Sub

    Private Sub BatchwiseCrossTabToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatchwiseCrossTabToolStripMenuItem.Click
        BatchwiseCrossTabRep.Show()
    End Sub

    Private Sub NoticeBoardToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoticeBoardToolStripMenuItem.Click
        NoticeBoardRep.Show()
    End Sub

    Private Sub ClassroomControllerToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassroomControllerToolStripMenuItem.Click
        ClassRoomControllerRep.Show()
    End Sub

    Private Sub ClassroomLoadReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClassroomLoadReportToolStripMenuItem.Click
        ClassRoomLoadRep.Show()
    End Sub

    Private Sub StaffTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffTransferToolStripMenuItem.Click
        StaffTransfer.Show()
    End Sub

    ''' <summary>
    ''' The Download item opens the eCampaign form.
    ''' </summary>
    Private Sub DownloadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadToolStripMenuItem.Click
        eCampaign.Show()
    End Sub

    Private Sub ECampaignToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ECampaignToolStripMenuItem.Click

    End Sub

    ''' <summary>
    ''' Opens the shift timing form directly, without the Main preload used by the table editors.
    ''' </summary>
    Private Sub StaffShiftTimingMechanismToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StaffShiftTimingMechanismToolStripMenuItem.Click
        StaffShiftTime.Show()
    End Sub
End Class
