' Moves a tab-control wizard one page forward or back along several fixed page routes, and fills
' the product list, brand list and picture to match the business type chosen in a combo box. Each
' Next or Previous routine reads the title of the selected page of tcWizard and selects the page
' after or before it in its own route. The routes share the same start (intro, login details,
' business type, employee, product) and the same finish page, and differ only in the pages between
' product and finish. The routines also keep btnPreviousMain, btnNextMain and btnFinish visible or
' hidden as the selected page changes, so each routine relies on the buttons matching the page it
' starts from.
Partial Public Class frmWizard
    Inherits System.Windows.Forms.Form
    Implements ITransaction

#Region " Wizard Pages Step 1 "
    ''' <summary>
    ''' Forward route: intro, login details, business type, employee, product, brand, region, report
    ''' title, finish. The Previous_Professional and Previous_Premium routines below walk the same
    ''' pages in reverse.
    ''' </summary>
    Private Sub wp_Next_Professional()
        ' The wait cursor is set before the Try, and the arrow cursor after End Try. Because every
        ' exception is caught, the arrow cursor comes back even when a step fails.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Pages are matched by their Text, not by object. If two pages had the same title, the
            ' first matching Case would win. A page that is not on this route falls through every
            ' Case and leaves the selection and buttons unchanged.
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpIntro.Text
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpLoginDetails.Text
                    ' Previous becomes visible only once the user has moved past login details.
                    ' The Previous routines hide it again when they step back from business type
                    ' to login details.
                    Me.btnPreviousMain.Visible = True
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpBusinessType.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpBrand
                Case Me.tpBrand.Text
                    Me.tcWizard.SelectedTab = Me.tpRegion
                Case Me.tpRegion.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                ' From report title the last step goes to finish. Finish replaces Next, so the
                ' Finish case is the end of the route and there is no Case for the finish page.
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpFinish
                    Me.btnFinish.Visible = True
                    Me.btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            ' Any error while switching pages, such as a null SelectedTab, is shown in a message
            ' box and not rethrown. The wizard then stays on whatever page was selected.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same route and button changes as wp_Next_Professional, step for step, so a change to one
    ''' route has to be made in both if they are to stay alike.
    ''' </summary>
    Private Sub wp_Next_Premium()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpIntro.Text
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpLoginDetails.Text
                    Me.btnPreviousMain.Visible = True
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpBusinessType.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpBrand
                Case Me.tpBrand.Text
                    Me.tcWizard.SelectedTab = Me.tpRegion
                Case Me.tpRegion.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpFinish
                    Me.btnFinish.Visible = True
                    Me.btnNextMain.Visible = False
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

#Region " Wizard Pages Step 2 "
    ''' <summary>
    ''' Shortest backward route: finish, product, employee, business type, login details, intro.
    ''' Every Previous routine leaves the intro page as it is, because intro has no Case.
    ''' </summary>
    Private Sub wp_Previous_Lite()
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Each backward step undoes the matching forward step. For example, on the finish page
            ' this selects the product page, hides Finish and shows Next again, so the user can go
            ' forward once more.
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    ' Previous is hidden on the login details page. Stepping back from login
                    ' details to intro changes no buttons, so Previous stays hidden there as well.
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                ' In this route finish comes straight after product, so product is the page that
                ' restores Next and hides Finish.
                Case Me.tpFinish.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same as the Lite route, with the follow-up page placed between product and finish.
    ''' </summary>
    Private Sub wp_Previous_Basic()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                ' The follow-up page is reached only in this route. Its Case sends the user back
                ' to product.
                Case Me.tpFollowup.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpFinish.Text
                    ' Leaving finish lands on follow-up, the last page before finish in this
                    ' route, and switches the buttons back from Finish to Next.
                    Me.tcWizard.SelectedTab = Me.tpFollowup
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same as the Lite route, with the report title page placed between product and finish.
    ''' </summary>
    Private Sub wp_Previous_Standard()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                ' Report title steps back to product here, whereas in the longer routes it steps
                ' back to region.
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpFinish.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Backward route with brand, region and report title between product and finish. It is the
    ''' exact reverse of wp_Next_Professional.
    ''' </summary>
    Private Sub wp_Previous_Professional()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                Case Me.tpBrand.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpRegion.Text
                    Me.tcWizard.SelectedTab = Me.tpBrand
                ' Report title goes back to region, which goes back to brand, which goes back to
                ' product. This mirrors the forward order product, brand, region, report title.
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpRegion
                Case Me.tpFinish.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Same pages and button changes as wp_Previous_Professional, and the reverse of
    ''' wp_Next_Premium.
    ''' </summary>
    Private Sub wp_Previous_Premium()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                Case Me.tpBrand.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpRegion.Text
                    Me.tcWizard.SelectedTab = Me.tpBrand
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpRegion
                Case Me.tpFinish.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Longest backward route. It matches the Premium one except that a team page sits between
    ''' employee and product.
    ''' </summary>
    Private Sub wp_Previous_Enterprise()
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case Me.tcWizard.SelectedTab.Text
                Case Me.tpLoginDetails.Text
                    Me.tcWizard.SelectedTab = Me.tpIntro
                Case Me.tpBusinessType.Text
                    Me.btnPreviousMain.Visible = False
                    Me.tcWizard.SelectedTab = Me.tpLoginDetails
                Case Me.tpEmployee.Text
                    Me.tcWizard.SelectedTab = Me.tpBusinessType
                ' The team page appears only in this route. Because of it, product steps back to
                ' team here and not straight to employee.
                Case Me.tpTeam.Text
                    Me.tcWizard.SelectedTab = Me.tpEmployee
                Case Me.tpProduct.Text
                    Me.tcWizard.SelectedTab = Me.tpTeam
                Case Me.tpBrand.Text
                    Me.tcWizard.SelectedTab = Me.tpProduct
                Case Me.tpRegion.Text
                    Me.tcWizard.SelectedTab = Me.tpBrand
                Case Me.tpReportTitle.Text
                    Me.tcWizard.SelectedTab = Me.tpRegion
                Case Me.tpFinish.Text
                    Me.tcWizard.SelectedTab = Me.tpReportTitle
                    Me.btnFinish.Visible = False
                    Me.btnNextMain.Visible = True
            End Select
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region
    ''' <summary>
    ''' Runs each time the selected business type changes. It overwrites the product and brand
    ''' boxes, so any text the user typed into them earlier is replaced.
    ''' </summary>
    Private Sub cboBusiness_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboBusiness.SelectedValueChanged
        Try
            ' The combo's current Text is compared with each literal business name. A name that
            ' matches none of them goes to Case Else.
            Select Case cboBusiness.Text
                Case "Air-Conditioner"
                    ' Each list is built by joining items with vbNewLine, so a multiline text box
                    ' shows one product or brand per line. For example, the "Mobiles" case fills
                    ' the product box with three lines: Basic Phone, Feature phones, Smart Phone.
                    txtProduct.Text = "Cassette" & vbNewLine & "Chillers" & vbNewLine & "Deep Freezer" & vbNewLine & "Dehumidifier" & vbNewLine & "Ducted" & vbNewLine & "Floor Standing" & vbNewLine & "Roof Top" & vbNewLine & "Split" & vbNewLine & "VRV" & vbNewLine & "Water Cooler" & vbNewLine & "Water Dispenser" & vbNewLine & "Window"
                    txtBrand.Text = "Blue Star" & vbNewLine & "Carrier" & vbNewLine & "Daikin" & vbNewLine & "Godrej" & vbNewLine & "Haier" & vbNewLine & "Hitachi" & vbNewLine & "Kenstar" & vbNewLine & "LG" & vbNewLine & "Lloyd" & vbNewLine & "Mitsubishi" & vbNewLine & "O General" & vbNewLine & "Onida" & vbNewLine & "Samsung" & vbNewLine & "Voltas" & vbNewLine & "Whirlpool"
                    ' The picture comes from the project's embedded resources through
                    ' My.Resources, so each business type needs a resource of that exact name.
                    pbBusiness.Image = My.Resources.w2020_AC
                Case "Cable & Internet Services"
                    txtProduct.Text = "Broadband" & vbNewLine & "Digital Cable TV" & vbNewLine & "Intercom/Telephony" & vbNewLine & "Internet Protocol Television" & vbNewLine & "Leased Line" & vbNewLine & "WiFi"
                    txtBrand.Text = "AT&T Internet" & vbNewLine & "Bharti Airtel" & vbNewLine & "BSNL" & vbNewLine & "Dish Network" & vbNewLine & "MTNL" & vbNewLine & "Reliance Communications" & vbNewLine & "Tata Communications" & vbNewLine & "T-Mobile" & vbNewLine & "Verizon Fios" & vbNewLine & "Vodafone"
                    pbBusiness.Image = My.Resources.w2020_Internet
                Case "CCTV & Security System"
                    txtProduct.Text = "Attendance Machine" & vbNewLine & "Bullet Camera" & vbNewLine & "C-Mount Camera" & vbNewLine & "Day & Night Camera" & vbNewLine & "Dome Camera" & vbNewLine & "DVRs" & vbNewLine & "Fire Alarm" & vbNewLine & "Fire Fighting Equipment" & vbNewLine & "High-Definition Camera" & vbNewLine & "Illumination" & vbNewLine & "Infrared Night Vision Camera" & vbNewLine & "Monitor" & vbNewLine & "Motion Detection Systems" & vbNewLine & "Multiplexers" & vbNewLine & "Network IP" & vbNewLine & "Switchers" & vbNewLine & "Wireless Camera"
                    txtBrand.Text = "Bosch" & vbNewLine & "CP Plus" & vbNewLine & "Godrej" & vbNewLine & "Hikvision" & vbNewLine & "Honeywell" & vbNewLine & "LG" & vbNewLine & "Mi" & vbNewLine & "Samsung" & vbNewLine & "Sony" & vbNewLine & "Zicom"
                    pbBusiness.Image = My.Resources.w2020_CCTV
                Case "Electronics & Home Appliances"
                    txtProduct.Text = "Air Conditioners" & vbNewLine & "Air Cooler" & vbNewLine & "Air Purifier" & vbNewLine & "Cameras" & vbNewLine & "Dehumidifier" & vbNewLine & "Dishwasher" & vbNewLine & "Gas Stove" & vbNewLine & "Laptops" & vbNewLine & "Microwave" & vbNewLine & "Mobile Phones" & vbNewLine & "Refrigerators" & vbNewLine & "Televisions" & vbNewLine & "Vacuum Cleaner" & vbNewLine & "Washing Machines" & vbNewLine & "Water Purifier"
                    txtBrand.Text = "Bajaj" & vbNewLine & "Bosch" & vbNewLine & "Electrolux" & vbNewLine & "Godrej" & vbNewLine & "Haier" & vbNewLine & "IFB" & vbNewLine & "LG" & vbNewLine & "Panasonic" & vbNewLine & "Philips" & vbNewLine & "Prestige" & vbNewLine & "Samsung" & vbNewLine & "Sony"
                    pbBusiness.Image = My.Resources.w2020_electronics
                Case "Elevators"
                    txtProduct.Text = "Capsule Lift" & vbNewLine & "Goods Elevators" & vbNewLine & "Hospital Elevators" & vbNewLine & "Hydraulic Elevators" & vbNewLine & "MRL Elevators" & vbNewLine & "Pneumatic Elevators" & vbNewLine & "Residential Lift" & vbNewLine & "Traction Elevators"
                    txtBrand.Text = "Kone" & vbNewLine & "Otis" & vbNewLine & "Schindler" & vbNewLine & "ThyssenKrupp"
                    pbBusiness.Image = My.Resources.w2020_Elevator
                Case "IT & Networking"
                    txtProduct.Text = "All-in-One Printers" & vbNewLine & "CCTV" & vbNewLine & "Desktop" & vbNewLine & "Inkjet Printers" & vbNewLine & "Laptops" & vbNewLine & "Laser Printers" & vbNewLine & "Projector" & vbNewLine & "Server" & vbNewLine & "Software" & vbNewLine & "Tablets"
                    txtBrand.Text = "Acer" & vbNewLine & "Brother" & vbNewLine & "Canon" & vbNewLine & "Compaq" & vbNewLine & "Dell" & vbNewLine & "Epson" & vbNewLine & "HP" & vbNewLine & "Lenovo" & vbNewLine & "LG" & vbNewLine & "Zenith "
                    pbBusiness.Image = My.Resources.w2020_Computer
                Case "Machinery & Equipment"
                    txtProduct.Text = "Agro Products" & vbNewLine & "Boilers" & vbNewLine & "Cranes" & vbNewLine & "Crusher" & vbNewLine & "Electric Motors" & vbNewLine & "Generators" & vbNewLine & "Packaging" & vbNewLine & "Power Tools" & vbNewLine & "Printing" & vbNewLine & "Punching" & vbNewLine & "Stabilizers" & vbNewLine & "Sweeping" & vbNewLine & "Textile" & vbNewLine & "Transformers" & vbNewLine & "Welding" & vbNewLine & "Wheel Aligner" & vbNewLine & "Wood Working"
                    txtBrand.Text = "Brother" & vbNewLine & "Caterpillar" & vbNewLine & "Cummins" & vbNewLine & "Kirloskar Brothers"
                    pbBusiness.Image = My.Resources.w2020_Machinery
                Case "Medical Equipment"
                    txtProduct.Text = "CT Scanner" & vbNewLine & "Dialysis Machine" & vbNewLine & "ECG" & vbNewLine & "Endoscopes" & vbNewLine & "Imaging Machines" & vbNewLine & "Incubators" & vbNewLine & "LASIK Surgical Machines" & vbNewLine & "Nebulizer" & vbNewLine & "Oxygen Concentrator" & vbNewLine & "Sonography" & vbNewLine & "Ventilators"
                    txtBrand.Text = "Abbott" & vbNewLine & "Baxter" & vbNewLine & "Becton Dickinson" & vbNewLine & "Cardinal Health" & vbNewLine & "Depuy Synthes" & vbNewLine & "Fresenius Medical Care" & vbNewLine & "GE Healthcare" & vbNewLine & "Johnson & Johnson" & vbNewLine & "Medtronic" & vbNewLine & "Philips Healthcare" & vbNewLine & "ResMed" & vbNewLine & "Siemens Healthineers" & vbNewLine & "Stryker"
                    pbBusiness.Image = My.Resources.w2020_Medical
                Case "Mobiles"
                    txtProduct.Text = "Basic Phone" & vbNewLine & "Feature phones" & vbNewLine & "Smart Phone"
                    txtBrand.Text = "Apple" & vbNewLine & "HTC" & vbNewLine & "Micromax" & vbNewLine & "Motorola" & vbNewLine & "Nokia" & vbNewLine & "Oppo" & vbNewLine & "Samsung" & vbNewLine & "Vivo" & vbNewLine & "Xiaomi"
                    pbBusiness.Image = My.Resources.w2020_Mobiles
                Case "Office Automation"
                    txtProduct.Text = "Bar Code Machine" & vbNewLine & "Bar Code Printer" & vbNewLine & "Card Swiping Machine" & vbNewLine & "Currency Counting Machine" & vbNewLine & "Fake Note Detector" & vbNewLine & "Hand Held" & vbNewLine & "ID Card Printer" & vbNewLine & "Label Printer" & vbNewLine & "Lamination" & vbNewLine & "Paper Shredder" & vbNewLine & "POS" & vbNewLine & "Spiral Binding" & vbNewLine & "Vending Machine"
                    txtBrand.Text = "Atlantis" & vbNewLine & "Brother" & vbNewLine & "Epson" & vbNewLine & "Honeywell" & vbNewLine & "Inateck" & vbNewLine & "Kores" & vbNewLine & "Ooze" & vbNewLine & "Symcode"
                    pbBusiness.Image = My.Resources.w2020_Office
                Case "Pest Control"
                    txtProduct.Text = "Bedbug Control" & vbNewLine & "Cockroach Control" & vbNewLine & "House Fly Control" & vbNewLine & "Mosquito Control" & vbNewLine & "Rodent Control" & vbNewLine & "Termite Control"
                    ' For this business type only the product list is filled. The brand box is set
                    ' to an empty string, so brands typed for an earlier choice do not remain.
                    txtBrand.Text = ""
                    pbBusiness.Image = My.Resources.w2020_PestControl
                Case "Rental & Refills"
                    txtProduct.Text = "Car Rental" & vbNewLine & "Cartridge Refill" & vbNewLine & "Furniture Rental" & vbNewLine & "HVAC Rental" & vbNewLine & "Kiosk Rental" & vbNewLine & "Landscaping Supply Rental" & vbNewLine & "Medical Supply Rental" & vbNewLine & "Office Equipment Rental" & vbNewLine & "Perfumes Refills" & vbNewLine & "Sporting Goods Rental" & vbNewLine & "Storage Rental" & vbNewLine & "Tool Rental"
                    ' Same as for pest control: a product list is supplied but the brand box is
                    ' cleared.
                    txtBrand.Text = ""
                    pbBusiness.Image = My.Resources.w2020_rental
                Case "Software"
                    txtProduct.Text = "Accounting Software" & vbNewLine & "Animation Software" & vbNewLine & "Antivirus and Internet Security" & vbNewLine & "Business Software" & vbNewLine & "CRM" & vbNewLine & "Developer Tools" & vbNewLine & "Networking Software" & vbNewLine & "Office Productivity" & vbNewLine & "Operating Systems" & vbNewLine & "Website"
                    txtBrand.Text = "AVG" & vbNewLine & "Adobe" & vbNewLine & "Bitdefender" & vbNewLine & "Busy" & vbNewLine & "Escan" & vbNewLine & "K7" & vbNewLine & "Kaspersky" & vbNewLine & "McAfee" & vbNewLine & "Microsoft" & vbNewLine & "Quick Heal" & vbNewLine & "QuickBooks" & vbNewLine & "Galbetia" & vbNewLine & "Tally"
                    pbBusiness.Image = My.Resources.w2020_software
                Case "Solar & Renewable Energy"
                    txtProduct.Text = "Battery" & vbNewLine & "Ground-Mounted" & vbNewLine & "LED Lights" & vbNewLine & "Off-Grid" & vbNewLine & "Rooftop Solar" & vbNewLine & "Solar Inverters" & vbNewLine & "Solar Water Heaters" & vbNewLine & "Solar Water Pumps" & vbNewLine & "Street Light" & vbNewLine & "Windmill"
                    txtBrand.Text = "ABB" & vbNewLine & "Delta" & vbNewLine & "Exide" & vbNewLine & "Fronius" & vbNewLine & "Growatt" & vbNewLine & "Kirloskar"
                    pbBusiness.Image = My.Resources.w2020_solar
                Case "Water Purifiers"
                    txtProduct.Text = "Activated Carbon Water Purifier" & vbNewLine & "RO Water Purifier" & vbNewLine & "Sediment Filter" & vbNewLine & "UF Water Purifier" & vbNewLine & "UV Water Purifier"
                    txtBrand.Text = "A.O. Smith" & vbNewLine & "Blue Star" & vbNewLine & "Eureka Forbes" & vbNewLine & "HUL" & vbNewLine & "Kent" & vbNewLine & "Livpure" & vbNewLine & "Tata"
                    pbBusiness.Image = My.Resources.w2020_WaterPurifier
                Case "Weighing Machines"
                    txtProduct.Text = "Baby Weighing Scale" & vbNewLine & "Body Weighing Scale" & vbNewLine & "Digital Crane Scale" & vbNewLine & "Electronic Weighing Machine" & vbNewLine & "Industrial Weighing Scale" & vbNewLine & "Jewellery Scale" & vbNewLine & "Laboratory Scale" & vbNewLine & "Platform Scales" & vbNewLine & "Retail Weighing Machine" & vbNewLine & "Tabletop Scales" & vbNewLine & "Tank Weighing System" & vbNewLine & "Weighbridge"
                    txtBrand.Text = "Citizen" & vbNewLine & "Essae" & vbNewLine & "Mettler" & vbNewLine & "Phoenix" & vbNewLine & "Sansui"
                    pbBusiness.Image = My.Resources.w2020_Weighing

                ' Any other text, including an empty combo or a name typed by hand, clears both
                ' boxes and shows the general "others" picture, so no stale list from an earlier
                ' choice remains.
                Case Else
                    txtProduct.Text = ""
                    txtBrand.Text = ""
                    pbBusiness.Image = My.Resources.w2020_Others
            End Select
        Catch ex As Exception
            ' Errors while filling the boxes, for example a resource that cannot be loaded, are
            ' shown in a message box and not rethrown. Boxes that were already set before the
            ' failure keep their new text.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "QuotationTracker")
        End Try
    End Sub
End Class
