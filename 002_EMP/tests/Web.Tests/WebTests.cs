using System.Net;
using System.Net.Http;
using Xunit;

// One request per job of the web application (HomeController, WeixinController, WxapiController,
// AccountController, the Finance area, the Talraria service), on the seed rows of the database script.
[Collection("site")]
public class WebTests
{
    readonly Site site;
    public WebTests(Site site) { this.site = site; }

    HttpClient SignedIn()
    {
        var c = site.Client();
        var r = Site.Post(c, "/Account/Login", "UserName", Xm, "Password", Pw);
        Assert.Equal(HttpStatusCode.Redirect, r.StatusCode);
        return c;
    }

    [Fact]
    public void Index_sends_a_signed_out_visitor_to_the_login_page()
    {
        var r = site.Client().GetAsync("/Home/Index").Result;
        Assert.Equal(HttpStatusCode.Redirect, r.StatusCode);
        Assert.Equal("/Account/Login", r.Headers.Location.OriginalString);
    }

    [Fact]
    public void Login_page_signs_a_staff_member_in_and_Index_greets_him()
    {
        var c = SignedIn();
        var r = c.GetAsync("/Home/Index").Result;
        Assert.Equal(HttpStatusCode.OK, r.StatusCode);
        Assert.Contains(Xm, Site.Text(r));
    }

    [Fact]
    public void Login_page_refuses_a_wrong_password()
    {
        var r = Site.Post(site.Client(), "/Account/Login", "UserName", Xm, "Password", "x");
        Assert.Equal(HttpStatusCode.OK, r.StatusCode);
        Assert.Contains("用户名或密码错误", Site.Text(r));
    }

    [Fact]
    public void Pages_render()
    {
        var c = site.Client();
        foreach (var p in new[] { "About", "Contact", "ZyRz", "JzPz", "First", "ZgTree", "Working" })
            Assert.Equal(HttpStatusCode.OK, c.GetAsync("/Home/" + p).Result.StatusCode);
        Assert.Contains("Your contact page.", Site.Text(c.GetAsync("/Home/Contact").Result));
    }

    [Fact]
    public void QjTree_lists_the_periods()
    {
        Assert.Contains("2014年1季度", Site.Text(site.Client().GetAsync("/Home/QjTree").Result));
    }

    [Fact]
    public void GwUpdate_answers_1()
    {
        Assert.Equal("1", Site.Text(Site.Post(site.Client(), "/Home/GwUpdate", "GwMc", "经理", "BmMc", "办公室", "DwJc", "一公司")));
    }

    [Fact]
    public void Verify_echoes_echoStr()
    {
        Assert.Equal("hi", Site.Text(site.Client().GetAsync("/Weixin/Verify?echoStr=hi").Result));
    }

    [Fact]
    public void Wxapi_answers_get_put_and_delete()
    {
        var c = site.Client();
        Assert.Equal("[\"value1\",\"value2\"]", Site.Text(c.GetAsync("/api/wxapi").Result));
        Assert.Equal("\"value\"", Site.Text(c.GetAsync("/api/wxapi/5").Result));
        Assert.Equal(HttpStatusCode.NoContent, c.PutAsync("/api/wxapi/5", new StringContent("\"a\"", System.Text.Encoding.UTF8, "application/json")).Result.StatusCode);
        Assert.Equal(HttpStatusCode.NoContent, c.DeleteAsync("/api/wxapi/5").Result.StatusCode);
    }

    [Fact]
    public void Finance_area_has_no_controllers()
    {
        Assert.Equal(HttpStatusCode.NotFound, site.Client().GetAsync("/Finance/Home").Result.StatusCode);
    }

    [Fact]
    public void HJBL2_gives_the_version()
    {
        Assert.StartsWith("环境:", Site.Text(site.Client().GetAsync("/Talraria.asmx/HJBL2").Result));
    }

    // Seed rows of the database script
    const string Xm = "张三", Pw = "123";

    [Fact]
    public void Weixin_Login_returns_the_staff_member()
    {
        Assert.Contains("\"xm\":\"" + Xm + "\"", Site.Text(site.Client().GetAsync("/Weixin/Login?uxm=" + Xm + "&pwd=" + Pw).Result));
    }

    [Fact]
    public void Weixin_Login_with_a_wrong_password_answers_ID_minus_1()
    {
        Assert.Equal("{\"ID\":-1}", Site.Text(site.Client().GetAsync("/Weixin/Login?uxm=" + Xm + "&pwd=x").Result));
    }
}
