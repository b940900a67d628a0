' Stand-in for Telerik's RadWindowManager: takes the markup's attributes and writes the client side
' that the page calls: radopen(url, name) opens url in a window and returns it, with setSize and
' center; the title bar drags the window when Behaviors holds Move.
Public Class RadWindowManager
    Inherits WebControl

    ''' <summary>
    ''' Skin only becomes a RadWindow_ class name on the window, and no skin stylesheet is sent,
    ''' unlike Telerik's embedded skins.
    ''' </summary>
    Public Property Skin As String
    Public Property Modal As Boolean
    ''' <summary>
    ''' Telerik types Behaviors as a WindowBehaviors flags enum; here it is the markup's string, and
    ''' only whether it contains Move has any effect.
    ''' </summary>
    Public Property Behaviors As String = ""
    Public Property OnClientDragStart As String

    Private Const ClientScript As String = "
function radopen(url, name) {
    var m = $settings, d = document, el = d.createElement('div');
    if (m.modal) {
        var overlay = d.body.appendChild(d.createElement('div'));
        overlay.className = 'TelerikModalOverlay';
        overlay.style.cssText = 'position:fixed;left:0;top:0;width:100%;height:100%;z-index:7001';
    }
    el.className = 'RadWindow RadWindow_' + m.skin;
    el.style.cssText = 'position:fixed;z-index:7002;box-sizing:border-box;border:1px solid #25a0da;background:#fff';
    el.innerHTML = '<div style=""height:30px;cursor:move;background:#25a0da""></div>' +
        '<iframe frameborder=""0"" style=""display:block;width:100%;height:calc(100% - 30px)""></iframe>';
    el.lastChild.name = name;
    el.lastChild.src = url;
    d.body.appendChild(el);
    var wnd = {
        _resizeExtender: { _hideIframes: true, set_hideIframes: function (hide) { this._hideIframes = hide; } },
        setSize: function (width, height) { el.style.width = width + 'px'; el.style.height = height + 'px'; },
        center: function () {
            el.style.left = (innerWidth - el.offsetWidth) / 2 + 'px';
            el.style.top = (innerHeight - el.offsetHeight) / 2 + 'px';
        }
    };
    el.style.width = m.width;
    el.style.height = m.height;
    wnd.center();
    var titleBar = el.firstChild;
    if (m.move) titleBar.onpointerdown = function (down) {
        if (m.dragStart) window[m.dragStart](wnd, {});
        var x = down.clientX - el.offsetLeft, y = down.clientY - el.offsetTop;
        var hidden = wnd._resizeExtender._hideIframes ? [].slice.call(d.getElementsByTagName('iframe')) : [];
        hidden.forEach(function (frame) { frame.style.visibility = 'hidden'; });
        titleBar.setPointerCapture(down.pointerId);
        titleBar.onpointermove = function (move) { el.style.left = move.clientX - x + 'px'; el.style.top = move.clientY - y + 'px'; };
        titleBar.onpointerup = function () {
            titleBar.onpointermove = titleBar.onpointerup = null;
            hidden.forEach(function (frame) { frame.style.visibility = ''; });
        };
    };
    return wnd;
}"

    Protected Overrides Sub Render(writer As HtmlTextWriter)
        Dim settings = New JavaScriptSerializer().Serialize(New With {
            .width = Width.ToString(), .height = Height.ToString(), .skin = Skin, .modal = Modal,
            .move = Behaviors.Contains("Move"), .dragStart = OnClientDragStart})
        writer.Write("<script type=""text/javascript"">" & ClientScript.Replace("$settings", settings) & "</script>")
    End Sub
End Class
