Namespace My

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "16.10.0.0"),  _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Partial Public NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_advertise_JSON() As String
            Get
                Return CType(Me("api_advertise_JSON"),String)
            End Get
            Set
                Me("api_advertise_JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_advertise_last_retrieve() As Date
            Get
                Return CType(Me("api_advertise_last_retrieve"),Date)
            End Get
            Set
                Me("api_advertise_last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_advertise_url() As String
            Get
                Return CType(Me("api_advertise_url"),String)
            End Get
            Set
                Me("api_advertise_url") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_editions__JSON() As String
            Get
                Return CType(Me("api_editions__JSON"),String)
            End Get
            Set
                Me("api_editions__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_editions__last_retrieve() As Date
            Get
                Return CType(Me("api_editions__last_retrieve"),Date)
            End Get
            Set
                Me("api_editions__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/api/products/{0}/editions/")>  _
        Public Property api_editions__URL() As String
            Get
                Return CType(Me("api_editions__URL"),String)
            End Get
            Set
                Me("api_editions__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_ezb__JSON() As String
            Get
                Return CType(Me("api_ezb__JSON"),String)
            End Get
            Set
                Me("api_ezb__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_ezb__last_retrieve() As Date
            Get
                Return CType(Me("api_ezb__last_retrieve"),Date)
            End Get
            Set
                Me("api_ezb__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/{2}/ezb-get/")>  _
        Public Property api_ezb__URL() As String
            Get
                Return CType(Me("api_ezb__URL"),String)
            End Get
            Set
                Me("api_ezb__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_GebuehrenTabelle__JSON() As String
            Get
                Return CType(Me("api_GebuehrenTabelle__JSON"),String)
            End Get
            Set
                Me("api_GebuehrenTabelle__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_GebuehrenTabelle__last_retrieve() As Date
            Get
                Return CType(Me("api_GebuehrenTabelle__last_retrieve"),Date)
            End Get
            Set
                Me("api_GebuehrenTabelle__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/{2}/gebuehren-get/")>  _
        Public Property api_GebuehrenTabelle__URL() As String
            Get
                Return CType(Me("api_GebuehrenTabelle__URL"),String)
            End Get
            Set
                Me("api_GebuehrenTabelle__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_last_retrieve() As Date
            Get
                Return CType(Me("api_last_retrieve"),Date)
            End Get
            Set
                Me("api_last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_mwst__JSON() As String
            Get
                Return CType(Me("api_mwst__JSON"),String)
            End Get
            Set
                Me("api_mwst__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_mwst__last_retrieve() As Date
            Get
                Return CType(Me("api_mwst__last_retrieve"),Date)
            End Get
            Set
                Me("api_mwst__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_mwst__URL() As String
            Get
                Return CType(Me("api_mwst__URL"),String)
            End Get
            Set
                Me("api_mwst__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_next_ad__JSON() As String
            Get
                Return CType(Me("api_next_ad__JSON"),String)
            End Get
            Set
                Me("api_next_ad__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_next_ad__last_retrieve() As Date
            Get
                Return CType(Me("api_next_ad__last_retrieve"),Date)
            End Get
            Set
                Me("api_next_ad__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/api/products/{0}/next-ad/{1}/")>  _
        Public Property api_next_ad__URL() As String
            Get
                Return CType(Me("api_next_ad__URL"),String)
            End Get
            Set
                Me("api_next_ad__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_next_tipp__JSON() As String
            Get
                Return CType(Me("api_next_tipp__JSON"),String)
            End Get
            Set
                Me("api_next_tipp__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_next_tipp__last_retrieve() As Date
            Get
                Return CType(Me("api_next_tipp__last_retrieve"),Date)
            End Get
            Set
                Me("api_next_tipp__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/api/products/{0}/next-tipp/{1}/")>  _
        Public Property api_next_tipp__URL() As String
            Get
                Return CType(Me("api_next_tipp__URL"),String)
            End Get
            Set
                Me("api_next_tipp__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_PriceList__JSON() As String
            Get
                Return CType(Me("api_PriceList__JSON"),String)
            End Get
            Set
                Me("api_PriceList__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_PriceList__last_retrieve() As Date
            Get
                Return CType(Me("api_PriceList__last_retrieve"),Date)
            End Get
            Set
                Me("api_PriceList__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/api/products/{0}/prices/")>  _
        Public Property api_PriceList__URL() As String
            Get
                Return CType(Me("api_PriceList__URL"),String)
            End Get
            Set
                Me("api_PriceList__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_product__last_retrieve() As Date
            Get
                Return CType(Me("api_product__last_retrieve"),Date)
            End Get
            Set
                Me("api_product__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/{2}/product-get/")>  _
        Public Property api_product__URL() As String
            Get
                Return CType(Me("api_product__URL"),String)
            End Get
            Set
                Me("api_product__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{""ezb"":" & vbCrLf & _
            "  {""id"": 108, ""gueltig_ab"": ""2022-01-01"", ""zinssatz"": ""-0.88""}," & vbCrLf & _
            "  ""mwst_aktuell"": {""id"": 5, ""gueltig_ab"": ""2021-01-01"", ""zinssatz"": ""19.00"", ""zinssatz_halb"": ""7.00""}," & vbCrLf & _
            "  ""mwst_liste"": [{""id"": 5, ""gueltig_ab"": ""2021-01-01"", ""zinssatz"": ""19.00"", ""zinssatz_halb"": ""7.00""}, " & _
            "{""id"": 4, ""gueltig_ab"": ""2020-07-01"", ""zinssatz"": ""16.00"", ""zinssatz_halb"": ""5.00""}, " & _
            "{""id"": 3, ""gueltig_ab"": ""2007-01-01"", ""zinssatz"": ""19.00"", ""zinssatz_halb"": ""7.00""}, " & _
            "{""id"": 2, ""gueltig_ab"": ""1998-04-01"", ""zinssatz"": ""16.00"", ""zinssatz_halb"": ""7.00""}, " & _
            "{""id"": 1, ""gueltig_ab"": ""1993-01-01"", ""zinssatz"": ""15.00"", ""zinssatz_halb"": ""7.00""}]," & vbCrLf & _
            "  ""product"": {""id"": 1," & vbCrLf & _
            "              ""versions"": [{""id"": 1, ""last_change"": ""2021-01-23T12:06:49.667174"", ""comment"": ""Ganz neue Version"", ""major"": 21, ""minor"": 1, ""systemvoraussetzungen"": """", ""is_public"": true, ""product"": 1}, " & _
            "{""id"": 2, ""last_change"": ""2021-01-23T12:06:49.667174"", ""comment"": ""Neues Design, mehr Automation"", ""major"": 1, ""minor"": 7, ""systemvoraussetzungen"": """", ""is_public"": true, ""product"": 1}]," & vbCrLf & _
            "              ""editions"": [{""id"": 1, ""last_change"": ""2021-01-23T12:06:49.501174"", ""name"": ""Professional Edition"", ""kuerzel"": ""BELTENIX367"", ""is_demo"": false, ""is_evaluation"": false, ""is_default"": true, ""default_price"": ""199.00"", ""product"": 1}, " & _
            "{""id"": 2, ""last_change"": ""2021-01-23T12:06:49.501174"", ""name"": ""Professional Plus Edition"", ""kuerzel"": ""SKFM367"", ""is_demo"": false, ""is_evaluation"": false, ""is_default"": false, ""default_price"": ""279.00"", ""product"": 1}]," & vbCrLf & _
            "              ""url_releasenotes"": ""/soft/products/1/releasenotes/""," & vbCrLf & _
            "              ""url_downloads"": ""/soft/products/1/download/""," & vbCrLf & _
            "              ""last_change"": ""2021-10-19T17:50:56.342257""," & vbCrLf & _
            "              ""name"": ""Forderungsaufstellung""," & vbCrLf & _
            "              ""title"": ""Forderungsaufstellung 367""," & vbCrLf & _
            "        ""subtitle"": ""Die \u00fcbersichtliche Forderungsaufstellung-Software""," & vbCrLf & _
            "        ""slogan"": null," & vbCrLf & _
            "        ""kuerzel"": ""BELTENIX367""," & vbCrLf & _
            "        ""url_info"": ""https://www.product.example""," & vbCrLf & _
            "        ""url_order"": ""https://www.product.example/bestellung/""," & vbCrLf & _
            "        ""url_help"": ""https://www.product.example/hilfe/""," & vbCrLf & _
            "        ""image_logo"": ""/media/fa367-logo-200x200.png""}," & vbCrLf & _
            "        ""instanzen"": [{""id"": 1, ""last_change"": null, ""name"": ""Aussergerichtlich"", ""titel"": null, ""enum_value"": 0}, " & _
            "{""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, " & _
            "{""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, " & _
            "{""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, " & _
            "{""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, " & _
            "{""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}]," & vbCrLf & _
            "        ""faktoren"": [{""id"": 1, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 2, ""last_change"": null, ""name"": ""AnrechnungVerfahrensgeb\u00fchr"", ""titel"": null, ""enum_value"": 9}, ""factor"": ""0.50"", ""is_default"": false, ""gebuehren_art"": 2, ""instanz"": 4}, " & _
            "{""id"": 2, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 2, ""last_change"": null, ""name"": ""AnrechnungVerfahrensgeb\u00fchr"", ""titel"": null, ""enum_value"": 9}, ""factor"": ""0.65"", ""is_default"": false, ""gebuehren_art"": 2, ""instanz"": 5}, " & _
            "{""id"": 3, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 2, ""last_change"": null, ""name"": ""AnrechnungVerfahrensgeb\u00fchr"", ""titel"": null, ""enum_value"": 9}, ""factor"": ""0.75"", ""is_default"": false, ""gebuehren_art"": 2, ""instanz"": 6}, " & _
            "{""id"": 4, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 3, ""last_change"": null, ""name"": ""AnrechnungGesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 8}, ""factor"": ""0.65"", ""is_default"": false, ""gebuehren_art"": 3, ""instanz"": 2}, " & _
            "{""id"": 5, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 3, ""last_change"": null, ""name"": ""AnrechnungGesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 8}, ""factor"": ""0.65"", ""is_default"": false, ""gebuehren_art"": 3, ""instanz"": 3}, " & _
            "{""id"": 6, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 3, ""last_change"": null, ""name"": ""AnrechnungGesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 8}, ""factor"": ""0.65"", ""is_default"": false, ""gebuehren_art"": 3, ""instanz"": 4}, " & _
            "{""id"": 7, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 3, ""last_change"": null, ""name"": ""AnrechnungGesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 8}, ""factor"": ""0.75"", ""is_default"": false, ""gebuehren_art"": 3, ""instanz"": 5}, " & _
            "{""id"": 8, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 3, ""last_change"": null, ""name"": ""AnrechnungGesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 8}, ""factor"": ""0.75"", ""is_default"": false, ""gebuehren_art"": 3, ""instanz"": 6}, " & _
            "{""id"": 9, ""die_instanz"": {""id"": 1, ""last_change"": null, ""name"": ""Aussergerichtlich"", ""titel"": null, ""enum_value"": 0}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 1}, " & _
            "{""id"": 10, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 2}, " & _
            "{""id"": 11, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 3}, " & _
            "{""id"": 12, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 4}, " & _
            "{""id"": 13, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 5}, " & _
            "{""id"": 14, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 4, ""last_change"": null, ""name"": ""Erh\u00f6hungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 7}, ""factor"": ""0.30"", ""is_default"": false, ""gebuehren_art"": 4, ""instanz"": 6}, " & _
            "{""id"": 15, ""die_instanz"": {""id"": 1, ""last_change"": null, ""name"": ""Aussergerichtlich"", ""titel"": null, ""enum_value"": 0}, ""die_gebuehr"": {""id"": 7, ""last_change"": null, ""name"": ""Gesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 4}, ""factor"": ""1.30"", ""is_default"": true, ""gebuehren_art"": 7, ""instanz"": 1}, " & _
            "{""id"": 16, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 7, ""last_change"": null, ""name"": ""Gesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 4}, ""factor"": ""1.30"", ""is_default"": false, ""gebuehren_art"": 7, ""instanz"": 2}, " & _
            "{""id"": 17, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 7, ""last_change"": null, ""name"": ""Gesch\u00e4ftsgeb\u00fchr"", ""titel"": null, ""enum_value"": 4}, ""factor"": ""1.30"", ""is_default"": false, ""gebuehren_art"": 7, ""instanz"": 3}, " & _
            "{""id"": 18, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 9, ""last_change"": null, ""name"": ""VerfahrensGebuehr"", ""titel"": null, ""enum_value"": 1}, ""factor"": ""1.00"", ""is_default"": true, ""gebuehren_art"": 9, ""instanz"": 2}, " & _
            "{""id"": 19, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 9, ""last_change"": null, ""name"": ""VerfahrensGebuehr"", ""titel"": null, ""enum_value"": 1}, ""factor"": ""0.50"", ""is_default"": true, ""gebuehren_art"": 9, ""instanz"": 3}, " & _
            "{""id"": 20, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 9, ""last_change"": null, ""name"": ""VerfahrensGebuehr"", ""titel"": null, ""enum_value"": 1}, ""factor"": ""1.30"", ""is_default"": true, ""gebuehren_art"": 9, ""instanz"": 4}, " & _
            "{""id"": 21, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 9, ""last_change"": null, ""name"": ""VerfahrensGebuehr"", ""titel"": null, ""enum_value"": 1}, ""factor"": ""1.60"", ""is_default"": true, ""gebuehren_art"": 9, ""instanz"": 5}, " & _
            "{""id"": 22, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 9, ""last_change"": null, ""name"": ""VerfahrensGebuehr"", ""titel"": null, ""enum_value"": 1}, ""factor"": ""2.30"", ""is_default"": true, ""gebuehren_art"": 9, ""instanz"": 6}, " & _
            "{""id"": 23, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 10, ""last_change"": null, ""name"": ""TerminsGebuehr"", ""titel"": null, ""enum_value"": 2}, ""factor"": ""1.20"", ""is_default"": false, ""gebuehren_art"": 10, ""instanz"": 2}, " & _
            "{""id"": 24, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 10, ""last_change"": null, ""name"": ""TerminsGebuehr"", ""titel"": null, ""enum_value"": 2}, ""factor"": ""1.20"", ""is_default"": false, ""gebuehren_art"": 10, ""instanz"": 3}, " & _
            "{""id"": 25, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 10, ""last_change"": null, ""name"": ""TerminsGebuehr"", ""titel"": null, ""enum_value"": 2}, ""factor"": ""1.00"", ""is_default"": true, ""gebuehren_art"": 10, ""instanz"": 4}, " & _
            "{""id"": 26, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 10, ""last_change"": null, ""name"": ""TerminsGebuehr"", ""titel"": null, ""enum_value"": 2}, ""factor"": ""1.20"", ""is_default"": true, ""gebuehren_art"": 10, ""instanz"": 5}, " & _
            "{""id"": 27, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 10, ""last_change"": null, ""name"": ""TerminsGebuehr"", ""titel"": null, ""enum_value"": 2}, ""factor"": ""1.50"", ""is_default"": true, ""gebuehren_art"": 10, ""instanz"": 6}, " & _
            "{""id"": 28, ""die_instanz"": {""id"": 1, ""last_change"": null, ""name"": ""Aussergerichtlich"", ""titel"": null, ""enum_value"": 0}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 1}, " & _
            "{""id"": 29, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 2}, " & _
            "{""id"": 30, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 3}, " & _
            "{""id"": 31, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 4}, " & _
            "{""id"": 32, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 5}, " & _
            "{""id"": 33, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 11, ""last_change"": null, ""name"": ""Auslagenpauschale"", ""titel"": null, ""enum_value"": 0}, ""factor"": ""20.00"", ""is_default"": true, ""gebuehren_art"": 11, ""instanz"": 6}, " & _
            "{""id"": 34, ""die_instanz"": {""id"": 1, ""last_change"": null, ""name"": ""Aussergerichtlich"", ""titel"": null, ""enum_value"": 0}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 1}, " & _
            "{""id"": 35, ""die_instanz"": {""id"": 2, ""last_change"": null, ""name"": ""Mahnbescheid"", ""titel"": null, ""enum_value"": 1}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 2}, " & _
            "{""id"": 36, ""die_instanz"": {""id"": 3, ""last_change"": null, ""name"": ""Vollstreckungsbescheid"", ""titel"": null, ""enum_value"": 2}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 3}, " & _
            "{""id"": 37, ""die_instanz"": {""id"": 4, ""last_change"": null, ""name"": ""ErsteInstanz"", ""titel"": null, ""enum_value"": 3}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 4}, " & _
            "{""id"": 38, ""die_instanz"": {""id"": 5, ""last_change"": null, ""name"": ""ZweiteInstanz"", ""titel"": null, ""enum_value"": 4}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 5}, " & _
            "{""id"": 39, ""die_instanz"": {""id"": 6, ""last_change"": null, ""name"": ""DritteInstanz"", ""titel"": null, ""enum_value"": 5}, ""die_gebuehr"": {""id"": 12, ""last_change"": null, ""name"": ""EinigungsGeb\u00fchr"", ""titel"": null, ""enum_value"": 11}, ""factor"": ""1.00"", ""is_default"": false, ""gebuehren_art"": 12, ""instanz"": 6}]," & vbCrLf & _
            "        ""downloads"": [{""id"": 7, ""last_change"": ""2021-02-26T13:01:21"", ""variation_type"": ""SETUP"", ""operating_system"": ""Windows"", ""from_eval_date"": ""2021-02-01"", ""valid_from"": ""2021-02-26"", ""valid_until"": null, ""title"": null, ""name"": null, ""order"": null, ""info"": """", ""icon_name"": null, ""file"": null, ""url"": null, ""is_public"": true, ""video_length"": null, ""code"": null, ""pw_required"": null, ""local_filename"": null, ""product"": 1, ""version"": 1, ""version_from"": 1, ""release"": 1, ""release_from"": 1}, " & _
            "{""id"": 4, ""last_change"": null, ""variation_type"": ""SETUP"", ""operating_system"": ""Windows"", ""from_eval_date"": null, ""valid_from"": ""2021-01-24"", ""valid_until"": null, ""title"": ""Wussten Sie schon ..."", ""name"": ""ADV21001"", ""order"": 3, " & _
            """info"": ""<h1>Wussten Sie schon ... ?</h1>\r\n\r\n<p>Die Forderungsaufstellung kann jetzt den EZB-Zinssatz automatisch laden. Muss sie aber nicht...</p>\r\n\r\n<p>Sie k&ouml;nnen ihn auch weiterhin selbst pflegen, m&uuml;ssen Sie aber nicht ... ;-)</p>\r\n\r\n<p>Mehr Infos unter https://www.product.example</p>\r\n\r\n<p>&nbsp;</p>\r\n\r\n<p>&nbsp;</p>"", " & _
            """icon_name"": null, ""file"": null, ""url"": ""https://www.product.example/anwender-kundenstimmen/#was-meinekunden-sagen"", ""is_public"": true, ""video_length"": null, ""code"": ""ADV21001"", ""pw_required"": null, ""local_filename"": null, ""product"": 1, ""version"": 1, ""version_from"": null, ""release"": null, ""release_from"": null}, " & _
            "{""id"": 5, ""last_change"": null, ""variation_type"": ""SETUP"", ""operating_system"": ""Windows"", ""from_eval_date"": null, ""valid_from"": ""2021-01-28"", ""valid_until"": null, ""title"": ""Preise und Lizenzen"", ""name"": null, ""order"": 2, ""info"": """", ""icon_name"": null, ""file"": null, ""url"": ""https://www.product.example/preise-lizenzen/"", ""is_public"": true, ""video_length"": null, ""code"": null, ""pw_required"": null, ""local_filename"": null, ""product"": 1, ""version"": 1, ""version_from"": null, ""release"": null, ""release_from"": null}]," & vbCrLf & _
            "        ""release_available"": {""id"": 3, ""die_version"": {""id"": 2, ""last_change"": ""2021-01-23T12:06:49.667174"", ""comment"": ""Neues Design, mehr Automation"", ""major"": 1, ""minor"": 7, ""systemvoraussetzungen"": """", ""is_public"": true, ""product"": 1}, ""last_change"": ""2021-01-23T12:06:49.646174"", ""release"": 76, ""revision"": 185, ""build_date"": null, ""comment"": ""Fehler bei +N\u00e4chste"", ""category"": 0, ""version_state"": 5, ""approved"": true, ""approve_date"": ""2020-12-18"", ""publish"": true, ""publish_date"": ""2020-12-18"", ""from_eval_date"": null, ""version"": 2}, ""rvg"": [{""id"": 1, ""matrix"": [" & _
            "{""id"": 76, ""SchwellWert"": ""300.00"", ""StartGebuehr"": ""25.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 1}, " & _
            "{""id"": 77, ""SchwellWert"": ""1500.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 300, ""Erhoehung"": ""20.00"", ""tabelle"": 1}, " & _
            "{""id"": 78, ""SchwellWert"": ""5000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 500, ""Erhoehung"": ""28.00"", ""tabelle"": 1}, " & _
            "{""id"": 79, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""37.00"", ""tabelle"": 1}, " & _
            "{""id"": 80, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""40.00"", ""tabelle"": 1}, " & _
            "{""id"": 81, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""72.00"", ""tabelle"": 1}, " & _
            "{""id"": 82, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""77.00"", ""tabelle"": 1}, " & _
            "{""id"": 83, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""118.00"", ""tabelle"": 1}, " & _
            "{""id"": 84, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""118.00"", ""tabelle"": 1}]," & vbCrLf & _
            "        ""last_change"": null," & vbCrLf & _
            "        ""type"": ""RVG"", ""title"": ""RVG Tabelle 2004"", ""name"": ""Tabelle2004"", ""enum_value"": 0, ""valid_from"": null, ""mindest_gebuehr"": ""15.00"", ""from_eval_date"": null}," & vbCrLf & _
            "        {""id"": 3, ""matrix"": [" & _
            "{""id"": 85, ""SchwellWert"": ""500.00"", ""StartGebuehr"": ""45.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 3}, " & _
            "{""id"": 86, ""SchwellWert"": ""2000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 500, ""Erhoehung"": ""35.00"", ""tabelle"": 3}, " & _
            "{""id"": 87, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""51.00"", ""tabelle"": 3}, " & _
            "{""id"": 88, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""46.00"", ""tabelle"": 3}, " & _
            "{""id"": 89, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""75.00"", ""tabelle"": 3}, " & _
            "{""id"": 90, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""85.00"", ""tabelle"": 3}, " & _
            "{""id"": 91, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""120.00"", ""tabelle"": 3}, " & _
            "{""id"": 92, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""150.00"", ""tabelle"": 3}]," & vbCrLf & _
            "        ""last_change"": null," & vbCrLf & _
            "          ""type"": ""RVG"", ""title"": ""RVG Tabelle 2013"", ""name"": ""Tabelle2013"", ""enum_value"": 1, ""valid_from"": ""2013-08-01"", ""mindest_gebuehr"": ""15.00"", ""from_eval_date"": null}," & vbCrLf & _
            "        {""id"": 4, ""matrix"": [" & _
            "{""id"": 93, ""SchwellWert"": ""500.00"", ""StartGebuehr"": ""49.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 4}, " & _
            "{""id"": 94, ""SchwellWert"": ""2000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 500, ""Erhoehung"": ""39.00"", ""tabelle"": 4}, " & _
            "{""id"": 95, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""56.00"", ""tabelle"": 4}, " & _
            "{""id"": 96, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""52.00"", ""tabelle"": 4}, " & _
            "{""id"": 97, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""81.00"", ""tabelle"": 4}, " & _
            "{""id"": 98, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""94.00"", ""tabelle"": 4}, " & _
            "{""id"": 99, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""132.00"", ""tabelle"": 4}, " & _
            "{""id"": 100, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""165.00"", ""tabelle"": 4}]," & vbCrLf & _
            "        ""last_change"": null," & vbCrLf & _
            "          ""type"": ""RVG"", ""title"": ""RVG Tabelle 2021"", ""name"": ""Tabelle2021"", ""enum_value"": 2, ""valid_from"": ""2021-01-01"", ""mindest_gebuehr"": ""15.00"", ""from_eval_date"": null}]," & vbCrLf & _
            "        ""gkg"": [{""id"": 2, ""matrix"": [" & _
            "{""id"": 51, ""SchwellWert"": ""300.00"", ""StartGebuehr"": ""25.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 2}, " & _
            "{""id"": 52, ""SchwellWert"": ""1500.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 300, ""Erhoehung"": ""10.00"", ""tabelle"": 2}, " & _
            "{""id"": 53, ""SchwellWert"": ""5000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 500, ""Erhoehung"": ""8.00"", ""tabelle"": 2}, " & _
            "{""id"": 54, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""15.00"", ""tabelle"": 2}, " & _
            "{""id"": 55, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""23.00"", ""tabelle"": 2}, " & _
            "{""id"": 56, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""29.00"", ""tabelle"": 2}, " & _
            "{""id"": 57, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""100.00"", ""tabelle"": 2}, " & _
            "{""id"": 58, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""150.00"", ""tabelle"": 2}, " & _
            "{""id"": 59, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""150.00"", ""tabelle"": 2}]," & vbCrLf & _
            "          ""last_change"": null," & vbCrLf & _
            "          ""type"": ""GKG"", ""title"": ""GKG Tabelle 2004"", ""name"": ""GKG_2004"", ""enum_value"": 0, ""valid_from"": null, ""mindest_gebuehr"": ""23.00"", ""from_eval_date"": null}, {""id"": 5, ""matrix"": [" & _
            "{""id"": 60, ""SchwellWert"": ""500.00"", ""StartGebuehr"": ""35.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 5}, " & _
            "{""id"": 61, ""SchwellWert"": ""2000.00"", ""StartGebuehr"": ""35.00"", ""Schrittweite"": 500, ""Erhoehung"": ""18.00"", ""tabelle"": 5}, " & _
            "{""id"": 62, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""19.00"", ""tabelle"": 5}, " & _
            "{""id"": 63, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""26.00"", ""tabelle"": 5}, " & _
            "{""id"": 64, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""35.00"", ""tabelle"": 5}, " & _
            "{""id"": 65, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""120.00"", ""tabelle"": 5}, " & _
            "{""id"": 66, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""179.00"", ""tabelle"": 5}, " & _
            "{""id"": 67, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""180.00"", ""tabelle"": 5}]," & vbCrLf & _
            "          ""last_change"": null," & vbCrLf & _
            "          ""type"": ""GKG"", ""title"": ""GKG Tabelle 2013"", ""name"": ""GKG_2014"", ""enum_value"": 1, ""valid_from"": ""2014-01-01"", ""mindest_gebuehr"": ""32.00"", ""from_eval_date"": null}, {""id"": 6, ""matrix"": [" & _
            "{""id"": 68, ""SchwellWert"": ""500.00"", ""StartGebuehr"": ""38.00"", ""Schrittweite"": 0, ""Erhoehung"": ""0.00"", ""tabelle"": 6}, " & _
            "{""id"": 69, ""SchwellWert"": ""2000.00"", ""StartGebuehr"": ""38.00"", ""Schrittweite"": 500, ""Erhoehung"": ""20.00"", ""tabelle"": 6}, " & _
            "{""id"": 70, ""SchwellWert"": ""10000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 1000, ""Erhoehung"": ""21.00"", ""tabelle"": 6}, " & _
            "{""id"": 71, ""SchwellWert"": ""25000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 3000, ""Erhoehung"": ""29.00"", ""tabelle"": 6}, " & _
            "{""id"": 72, ""SchwellWert"": ""50000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 5000, ""Erhoehung"": ""38.00"", ""tabelle"": 6}, " & _
            "{""id"": 73, ""SchwellWert"": ""200000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 15000, ""Erhoehung"": ""132.00"", ""tabelle"": 6}, " & _
            "{""id"": 74, ""SchwellWert"": ""500000.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 30000, ""Erhoehung"": ""198.00"", ""tabelle"": 6}, " & _
            "{""id"": 75, ""SchwellWert"": ""999999999999.00"", ""StartGebuehr"": ""0.00"", ""Schrittweite"": 50000, ""Erhoehung"": ""198.00"", ""tabelle"": 6}]," & vbCrLf & _
            "          ""last_change"": null," & vbCrLf & _
            "          ""type"": ""GKG"", ""title"": ""GKG Tabelle 2021"", ""name"": ""GKG_2021"", ""enum_value"": 2, ""valid_from"": ""2021-01-01"", ""mindest_gebuehr"": ""36.00"", ""from_eval_date"": null}]," & vbCrLf & _
            "      ""preise"": [{""id"": 1, ""last_change"": ""2021-01-01T00:00:00"", ""price_net"": ""199.00"", ""from_number"": 1, ""valid_from"": ""2021-01-01"", ""is_public"": true, ""product"": 1, ""edition"": 1, ""version"": null}, " & _
            "{""id"": 2, ""last_change"": ""2021-02-26T10:12:04"", ""price_net"": ""279.00"", ""from_number"": 1, ""valid_from"": ""2021-01-01"", ""is_public"": true, ""product"": 1, ""edition"": 2, ""version"": null}]}")>  _
        Public Property api_product_info__JSON() As String
            Get
                Return CType(Me("api_product_info__JSON"),String)
            End Get
            Set
                Me("api_product_info__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_product_info__last_retrieve() As Date
            Get
                Return CType(Me("api_product_info__last_retrieve"),Date)
            End Get
            Set
                Me("api_product_info__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/{2}/product-info/")>  _
        Public Property api_product_info__URL() As String
            Get
                Return CType(Me("api_product_info__URL"),String)
            End Get
            Set
                Me("api_product_info__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_release_info__JSON() As String
            Get
                Return CType(Me("api_release_info__JSON"),String)
            End Get
            Set
                Me("api_release_info__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_release_info__last_retrieve() As Date
            Get
                Return CType(Me("api_release_info__last_retrieve"),Date)
            End Get
            Set
                Me("api_release_info__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/api/release/{1}/")>  _
        Public Property api_release_info__URL() As String
            Get
                Return CType(Me("api_release_info__URL"),String)
            End Get
            Set
                Me("api_release_info__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_tipps__last_retrieve() As Date
            Get
                Return CType(Me("api_tipps__last_retrieve"),Date)
            End Get
            Set
                Me("api_tipps__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_tipps__URL() As String
            Get
                Return CType(Me("api_tipps__URL"),String)
            End Get
            Set
                Me("api_tipps__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_tipps_JSON() As String
            Get
                Return CType(Me("api_tipps_JSON"),String)
            End Get
            Set
                Me("api_tipps_JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://dejure.org/gesetze/BGB/{0}.html")>  _
        Public Property api_url_dejure() As String
            Get
                Return CType(Me("api_url_dejure"),String)
            End Get
            Set
                Me("api_url_dejure") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://www.product.example/hilfe/")>  _
        Public Property api_url_help_faq() As String
            Get
                Return CType(Me("api_url_help_faq"),String)
            End Get
            Set
                Me("api_url_help_faq") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/play-video/21/")>  _
        Public Property api_url_videolang() As String
            Get
                Return CType(Me("api_url_videolang"),String)
            End Get
            Set
                Me("api_url_videolang") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/play-video/24/")>  _
        Public Property api_url_videokurz() As String
            Get
                Return CType(Me("api_url_videokurz"),String)
            End Get
            Set
                Me("api_url_videokurz") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/products/1/videos/")>  _
        Public Property api_url_videos() As String
            Get
                Return CType(Me("api_url_videos"),String)
            End Get
            Set
                Me("api_url_videos") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://de.wikipedia.org/wiki/Zinsberechnungsmethode")>  _
        Public Property api_url_zinsmethoden() As String
            Get
                Return CType(Me("api_url_zinsmethoden"),String)
            End Get
            Set
                Me("api_url_zinsmethoden") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/")>  _
        Public Property apiURL_domain() As String
            Get
                Return CType(Me("apiURL_domain"),String)
            End Get
            Set
                Me("apiURL_domain") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/products/{0}/releasenotes/")>  _
        Public Property apiURL_releasenotes() As String
            Get
                Return CType(Me("apiURL_releasenotes"),String)
            End Get
            Set
                Me("apiURL_releasenotes") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property Product_api() As String
            Get
                Return CType(Me("Product_api"),String)
            End Get
            Set
                Me("Product_api") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("{id:1, ""last_change"":""2010-01-01T00:00:00""}")>  _
        Public Property Product_loaded() As String
            Get
                Return CType(Me("Product_loaded"),String)
            End Get
            Set
                Me("Product_loaded") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property LastLicenseShowDialog() As Date
            Get
                Return CType(Me("LastLicenseShowDialog"),Date)
            End Get
            Set
                Me("LastLicenseShowDialog") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property FirstAdminLogin() As Date
            Get
                Return CType(Me("FirstAdminLogin"),Date)
            End Get
            Set
                Me("FirstAdminLogin") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/soft/products/1/download/")>  _
        Public Property api_url_downloads() As String
            Get
                Return CType(Me("api_url_downloads"),String)
            End Get
            Set
                Me("api_url_downloads") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("True")>  _
        Public Property Update() As Boolean
            Get
                Return CType(Me("Update"),Boolean)
            End Get
            Set
                Me("Update") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_GebuehrenTabellen__JSON() As String
            Get
                Return CType(Me("api_GebuehrenTabellen__JSON"),String)
            End Get
            Set
                Me("api_GebuehrenTabellen__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("1980-01-01")>  _
        Public Property api_GebuehrenTabellen__last_retrieve() As Date
            Get
                Return CType(Me("api_GebuehrenTabellen__last_retrieve"),Date)
            End Get
            Set
                Me("api_GebuehrenTabellen__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("https://api.vendor.example/fa367/{2}/gebuehren-tabellen-get/")>  _
        Public Property api_GebuehrenTabellen__URL() As String
            Get
                Return CType(Me("api_GebuehrenTabellen__URL"),String)
            End Get
            Set
                Me("api_GebuehrenTabellen__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_feiertage__URL() As String
            Get
                Return CType(Me("api_feiertage__URL"),String)
            End Get
            Set
                Me("api_feiertage__URL") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_feiertage__last_retrieve() As String
            Get
                Return CType(Me("api_feiertage__last_retrieve"),String)
            End Get
            Set
                Me("api_feiertage__last_retrieve") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property api_feiertage__JSON() As String
            Get
                Return CType(Me("api_feiertage__JSON"),String)
            End Get
            Set
                Me("api_feiertage__JSON") = value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),  _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.Configuration.DefaultSettingValueAttribute("")>  _
        Public Property XXX() As String
            Get
                Return CType(Me("XXX"),String)
            End Get
            Set
                Me("XXX") = value
            End Set
        End Property
    End Class
End Namespace

Namespace My

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()>
    Friend Module MySettingsProperty

        <Global.System.ComponentModel.Design.HelpKeywordAttribute("My.Settings")>
        Friend ReadOnly Property Settings() As Global.GARDALOR.Recht.Api.My.MySettings
            Get
                Return Global.GARDALOR.Recht.Api.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
