/*
 * Drives the web application over HTTP through the shared Site fixture and checks status codes or
 * text against the seed rows of the database script. Each test takes a fresh client that keeps its
 * own cookies and does not follow redirects. Where an action needs a session, the test first signs
 * in with the account form, Weixin/Login or Talraria's Login. Tests that need rows of their own
 * insert them first through Site.Db, with random 编号 values so they do not collide with earlier
 * runs.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Http;
using Emp.Models;
using Newtonsoft.Json.Linq;
using Xunit;

// One request per job of the web application (HomeController, WeixinController, WxapiController,
// AccountController, the Finance area, the Talraria service), on the seed rows of the database script.
[Collection("site")]
public class WebTests
{
    readonly Site site;
    public WebTests(Site site) { this.site = site; }

    /// <summary>
    /// A good login answers 302, which the client leaves unfollowed, so the status alone tells
    /// success; a wrong password answers 200 with the error text, as
    /// Login_page_refuses_a_wrong_password shows. The session cookie stays in the returned client.
    /// </summary>
    HttpClient SignedIn(string xm = Xm)
    {
        var c = site.Client();
        var r = Site.Post(c, "/Account/Login", "UserName", xm, "Password", Pw);
        Assert.Equal(HttpStatusCode.Redirect, r.StatusCode);
        return c;
    }

    [Fact]
    public void Home_sends_a_signed_out_visitor_to_the_login_page()
    {
        foreach (var p in new[] { "Index", "rJzPz", "rZyRz", "WorkTree2" })
        {
            // Each of the four actions, posted without a session, redirects to the login page.
            var r = Site.Post(site.Client(), "/Home/" + p);
            Assert.Equal(HttpStatusCode.Redirect, r.StatusCode);
            Assert.Equal("/Account/Login", r.Headers.Location.OriginalString);
        }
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
        var c = SignedIn();
        foreach (var p in new[] { "About", "Contact", "ZyRz", "JzPz", "First", "ZgTree", "Working" })
            Assert.Equal(HttpStatusCode.OK, c.GetAsync("/Home/" + p).Result.StatusCode);
        Assert.Contains("Your contact page.", Site.Text(c.GetAsync("/Home/Contact").Result));
    }

    [Fact]
    public void QjTree_lists_the_periods()
    {
        Assert.Contains("2014年1季度", Site.Text(SignedIn().GetAsync("/Home/QjTree").Result));
    }

    [Fact]
    public void GwUpdate_switches_the_position_First_shows()
    {
        var c = SignedIn();
        // GwUpdate answers "1"; the chosen position must then show on First for the same client,
        // so the switch is kept with the session.
        Assert.Equal("1", Site.Text(Site.Post(c, "/Home/GwUpdate", "GwMc", "项目经理", "BmMc", "工程部", "DwJc", "一分公司")));
        Assert.Contains("<input name=\"GwMc\" value=\"项目经理\" />", Site.Text(c.GetAsync("/Home/First").Result));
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
        // PUT and DELETE return nothing, so Web API answers 204 No Content.
        Assert.Equal(HttpStatusCode.NoContent, c.PutAsync("/api/wxapi/5", new StringContent("\"a\"", System.Text.Encoding.UTF8, "application/json")).Result.StatusCode);
        Assert.Equal(HttpStatusCode.NoContent, c.DeleteAsync("/api/wxapi/5").Result.StatusCode);
    }

    [Fact]
    public void Finance_area_has_no_controllers()
    {
        // No controller is registered for the Finance area, so the route gives 404.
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
        // A failed Weixin login answers a JSON object whose ID is -1.
        Assert.Equal("{\"ID\":-1}", Site.Text(site.Client().GetAsync("/Weixin/Login?uxm=" + Xm + "&pwd=x").Result));
    }

    static string U(string s) { return Uri.EscapeDataString(s); }

    /// <summary>
    /// 签批日期 is set to today so the file counts as signed, which WenJian_lists_signed_notices relies
    /// on; lb chooses the category.
    /// </summary>
    static 文件 NewFile(string lb)
    {
        var db = Site.Db();
        var f = new 文件 { gz = 11, 编号 = "W" + Guid.NewGuid().ToString("N").Substring(0, 8), 日期 = DateTime.Today, 类别 = lb,
            名称 = "测试", 签批日期 = DateTime.Today, 分子简称 = "总部" };
        db.文件.InsertOnSubmit(f);
        db.SubmitChanges();
        return f;
    }

    // signed in as the mini-program does (Weixin/Login; Talraria's Login keeps the same 姓名)
    HttpClient WxSignedIn()
    {
        var c = site.Client();
        c.GetAsync("/Weixin/Login?uxm=" + Xm + "&pwd=" + Pw).Wait();
        return c;
    }

    static 附件 NewAttachment()
    {
        var db = Site.Db();
        // 表 and ri tie the attachment to a new 文件 row. The three bytes include a zero, and 大小
        // matches their length, so the byte tests see the stored content unchanged.
        var a = new 附件 { 表 = "文件", ri = NewFile("通知").ID, 序 = 1, 名称 = "a.txt", 日期 = DateTime.Today, 大小 = 3, 文件 = new byte[] { 1, 2, 0 } };
        db.附件.InsertOnSubmit(a);
        db.SubmitChanges();
        return a;
    }

    [Fact]
    public void WenJian_lists_signed_notices()
    {
        var f = NewFile("通知");
        // lb=tz must select the 通知 category for the new file to appear.
        Assert.Contains(f.编号, Site.Text(site.Client().GetAsync("/Weixin/WenJian?lb=tz").Result));
    }

    [Fact]
    public void WenJian2_lists_the_files_sent_to_a_staff_member()
    {
        var f = NewFile("制度");
        var db = Site.Db();
        // The file is sent only to staff member 2. The first listOf call signs in as that member,
        // and the second member must not see it, even though both requests pass yi=2.
        db.文员.InsertOnSubmit(new 文员 { 文件ID = f.ID, 职员ID = 2 });
        db.SubmitChanges();
        // the list is the signed-in (Weixin/Login) staff member's, whatever yi says
        Func<string, string> listOf = xm =>
        {
            var c = site.Client();
            c.GetAsync("/Weixin/Login?uxm=" + xm + "&pwd=" + Pw).Wait();
            return Site.Text(c.GetAsync("/Weixin/WenJian2?lb=wj&yi=2").Result);
        };
        Assert.Contains(f.编号, listOf("李四"));
        Assert.DoesNotContain(f.编号, listOf("王五"));
    }

    [Fact]
    public void Weixin_FuJian_lists_a_documents_attachments()
    {
        var a = NewAttachment();
        var c = WxSignedIn();
        Assert.Contains("\"mc\":\"a.txt\"", Site.Text(c.GetAsync("/Weixin/FuJian?gz=11&di=" + a.ri).Result));
        // An unknown gz and a client with no session both answer {"ID":-1}.
        Assert.Equal("{\"ID\":-1}", Site.Text(c.GetAsync("/Weixin/FuJian?gz=99&di=" + a.ri).Result));
        Assert.Equal("{\"ID\":-1}", Site.Text(site.Client().GetAsync("/Weixin/FuJian?gz=11&di=" + a.ri).Result));
    }

    [Fact]
    public void Weixin_FuJianA_gives_the_bytes()
    {
        var a = NewAttachment();
        Assert.Equal(new byte[] { 1, 2, 0 }, WxSignedIn().GetAsync("/Weixin/FuJianA?id=" + a.ID).Result.Content.ReadAsByteArrayAsync().Result);
    }

    [Fact]
    public void Talraria_FuJian_lists_a_documents_attachments()
    {
        var a = NewAttachment();
        var c = site.Client();
        // Without Talraria's Login the service refuses with "错误:未登录"; after it, the first
        // attachment in the array is the new one.
        Assert.Equal("错误:未登录", Site.Text(c.GetAsync("/Talraria.asmx/FuJian?gz=11&di=" + a.ri).Result));
        c.GetAsync("/Talraria.asmx/Login?uid=" + U(Xm) + "&pwd=" + Pw).Wait();
        Assert.StartsWith("附件:[{\"ID\":" + a.ID, Site.Text(c.GetAsync("/Talraria.asmx/FuJian?gz=11&di=" + a.ri).Result));
    }

    [Fact]
    public void Talraria_FuJianA_gives_the_bytes()
    {
        var a = NewAttachment();
        // The client is signed in only through Weixin/Login, yet Talraria's FuJianA still serves
        // the bytes.
        Assert.Equal(new byte[] { 1, 2, 0 }, WxSignedIn().GetAsync("/Talraria.asmx/FuJianA?id=" + a.ID).Result.Content.ReadAsByteArrayAsync().Result);
    }

    [Fact]
    public void WorkTree_gives_the_roots_then_the_children()
    {
        var c = SignedIn();
        // Posting no ID gives the root nodes, which are closed because they have children; posting
        // ID 01 gives its children, which are open leaves.
        Assert.Contains("{\"id\":\"01\",\"text\":\"行政\",\"state\":\"closed\"}", Site.Text(Site.Post(c, "/Home/WorkTree")));
        Assert.Contains("{\"id\":\"0101\",\"text\":\"文件\",\"state\":\"open\"}", Site.Text(Site.Post(c, "/Home/WorkTree", "ID", "01")));
    }

    [Fact]
    public void WorkTree2_gives_the_whole_tree()
    {
        Assert.Contains("{\"id\":\"01\",\"text\":\"行政\",\"children\":[{\"id\":\"0101\",\"text\":\"文件\"}", Site.Text(SignedIn().GetAsync("/Home/WorkTree2").Result));
    }

    [Fact]
    public void rTrZg_gives_a_units_staff()
    {
        Assert.Contains("\"text\":\"李四\",\"state\":\"open\"", Site.Text(Site.Post(SignedIn(), "/Home/rTrZg", "ID", "0101")));
    }

    [Fact]
    public void rTrZg_gives_each_node_under_a_unit_its_own_id()
    {
        var db = Site.Db();
        // A gz 21 project under unit 0101 gets the node ID "0101." plus its row ID, so it cannot
        // clash with other nodes; the distinct-count check guards that.
        var g = new 工程 { gz = 21, 编号 = "G1", 日期 = DateTime.Today, 简称 = "一号楼", 分子ID = "0101" };
        db.工程.InsertOnSubmit(g);
        db.SubmitChanges();
        var ids = JArray.Parse(Site.Text(Site.Post(SignedIn(), "/Home/rTrZg", "ID", "0101"))).Select(x => (string)x["id"]).ToList();
        Assert.Contains("0101." + g.ID, ids);
        Assert.Equal(ids.Count, ids.Distinct().Count());
    }

    [Fact]
    public void rGw_gives_the_positions_of_the_signed_in_staff_member()
    {
        var r = Site.Text(Site.Post(SignedIn(), "/Home/rGw"));
        // xh 0 is the signed-in member's main position and xh 1 the further one, both from the
        // seed rows.
        Assert.Contains("{\"gw\":\"经理\",\"bm\":\"办公室\",\"dw\":\"总部\",\"xh\":0}", r);
        Assert.Contains("{\"gw\":\"项目经理\",\"bm\":\"工程部\",\"dw\":\"一分公司\",\"xh\":1}", r);
    }

    static 职员日志 NewLog()
    {
        var db = Site.Db();
        var y = new 职员日志 { 职员ID = 1, 姓名 = Xm, 日期 = DateTime.Today, j上午 = "计划" };
        // Today's row for staff member 1 is deleted and submitted first, then a fresh row is
        // inserted with a new context, so exactly one row exists for the date.
        db.职员日志.DeleteAllOnSubmit(db.职员日志.Where(a => a.职员ID == 1 && a.日期 == DateTime.Today));
        db.SubmitChanges();
        db = Site.Db();
        db.职员日志.InsertOnSubmit(y);
        db.SubmitChanges();
        return y;
    }

    [Fact]
    public void rZyRz_adds_the_coming_days_and_pages_the_staff_log_of_the_period()
    {
        var y = NewLog();
        var r = Site.Text(Site.Post(SignedIn(), "/Home/rZyRz", "page", "1", "rows", "10"));
        Assert.StartsWith("{\"total\":", r);
        // The date comes back formatted as yyyy-MM-dd followed by the zh-CN weekday name, so the
        // expected text is built with that culture.
        Assert.Contains("{\"ID\":" + y.ID + ",\"日期\":\"" + DateTime.Today.ToString("yyyy-MM-dd dddd", new System.Globalization.CultureInfo("zh-CN")) + "\"", r);
        // Opening the log also creates rows for the coming days; the row four days ahead must
        // exist afterwards.
        Assert.True(Site.Db().职员日志.Any(a => a.职员ID == 1 && a.日期 == DateTime.Today.AddDays(4)));
    }

    [Fact]
    public void rZyRz_opens_a_seed_users_staff_log()
    {
        var r = Site.Text(Site.Post(SignedIn("王五"), "/Home/rZyRz", "page", "1", "rows", "10"));
        Assert.Contains("\"日期\":\"" + DateTime.Today.ToString("yyyy-MM-dd dddd", new System.Globalization.CultureInfo("zh-CN")) + "\",\"姓名\":\"王五\"", r);
        // a staff member with no log yet starts from today
        var db = Site.Db();
        // The row count makes the new name unique, and the shared password lets SignedIn sign the
        // new member in.
        var y = new 职员 { 姓名 = "赵" + (db.职员.Count() + 1), PW = Pw };
        db.职员.InsertOnSubmit(y);
        db.SubmitChanges();
        r = Site.Text(Site.Post(SignedIn(y.姓名), "/Home/rZyRz", "page", "1", "rows", "10"));
        Assert.Contains("\"日期\":\"" + DateTime.Today.ToString("yyyy-MM-dd dddd", new System.Globalization.CultureInfo("zh-CN")) + "\",\"姓名\":\"" + y.姓名 + "\"", r);
    }

    [Fact]
    public void wZyRz_saves_the_days_entries()
    {
        var y = NewLog();
        // wZyRz answers "1" and stores the four fields posted for that row ID.
        Assert.Equal("1", Site.Text(Site.Post(SignedIn(), "/Home/wZyRz", "ID", y.ID.ToString(), "j上午", "甲", "s上午", "乙", "j下午", "丙", "s下午", "丁")));
        Assert.Equal("丁", Site.Db().职员日志.Single(a => a.ID == y.ID).s下午);
    }

    [Fact]
    public void rJzPz_pages_the_vouchers()
    {
        var db = Site.Db();
        for (int i = 0; i < 2; i++)
            db.凭证.InsertOnSubmit(new 凭证 { gz = 46, 编号 = "P" + i, 日期 = DateTime.Today, 摘要 = "摘要" + i, 借方 = 10 });
        db.SubmitChanges();
        int n = db.凭证.Count();
        // With rows 1, page n is the nth voucher. For example, with five vouchers, page 5 gives
        // the fifth, expected to be P1, the last one inserted. 借方 is written with four decimals,
        // as 10.0000.
        var r = Site.Text(Site.Post(SignedIn(), "/Home/rJzPz", "page", n.ToString(), "rows", "1"));
        Assert.Equal("{\"total\":" + n + ",\"rows\":[{\"编号\":\"P1\",\"摘要\":\"摘要1\",\"借方\":10.0000}]}", r);
    }

    string Call(string method, string query)
    {
        return Site.Text(site.Client().GetAsync("/Talraria.asmx/" + method + "?" + query).Result);
    }

    [Fact]
    public void Talraria_Login_returns_the_staff_member()
    {
        // Talraria's Login answers with a "职员:" prefix and the seed member as JSON, ID 1 with main
        // position 经理.
        Assert.StartsWith("职员:{\"ID\":1,\"姓名\":\"张三\",\"岗位\":\"经理\"", Call("Login", "uid=" + U(Xm) + "&pwd=" + Pw));
    }

    [Fact]
    public void JueSe2_lists_the_other_positions()
    {
        // yi=1 lists only the further positions of staff member 1, numbered from 1, leaving out
        // the main one.
        Assert.Equal("角色:[{\"序号\":1,\"岗位\":\"项目经理\",\"部门\":\"工程部\",\"分子简称\":\"一分公司\",\"组织ID\":\"01\"}]", Call("JueSe2", "yi=1"));
    }

    static 单 NewSheet()
    {
        var db = Site.Db();
        var d = new 单 { gz = 51, 编号 = "D" + Guid.NewGuid().ToString("N").Substring(0, 8), 日期 = DateTime.Today, 主题 = "差旅" };
        db.单.InsertOnSubmit(d);
        db.SubmitChanges();
        // One line is given to the gz 51 sheet so DanZi has something to list.
        db.单细.InsertOnSubmit(new 单细 { 单ID = d.ID, 序号 = 1, 资源编号 = "R1", 数量 = 2, 单价 = 3, 合价 = 6, 成本项 = "差旅费", 备注 = "车票" });
        db.SubmitChanges();
        return d;
    }

    [Fact]
    public void DanJu_gives_the_header_row()
    {
        var d = NewSheet();
        var r = Call("DanJu", "gz=51&di=" + d.ID);
        Assert.StartsWith("单:[{", r);
        Assert.Contains("\"编号\":\"" + d.编号 + "\"", r);
        // an invoice (gz 44) is read from its own table
        var db = Site.Db();
        var p = new 发票 { gz = 44, 编号 = "F" + Guid.NewGuid().ToString("N").Substring(0, 8), 日期 = DateTime.Today };
        db.发票.InsertOnSubmit(p);
        db.SubmitChanges();
        Assert.Contains("\"编号\":\"" + p.编号 + "\"", Call("DanJu", "gz=44&di=" + p.ID));
    }

    [Fact]
    public void DanZi_gives_the_lines()
    {
        var d = NewSheet();
        var r = Call("DanZi", "gz=51&di=" + d.ID);
        Assert.StartsWith("单子:[{\"ID\":", r);
        // A line's 备注 comes back as 项目 and its 成本项 as 科目, with quantities written to four
        // decimals.
        Assert.Contains("\"项目\":\"车票\",\"数量\":2.0000,\"单价\":3.0000,\"合价\":6.0000,\"科目\":\"差旅费\"}]", r);
    }

    [Fact]
    public void DanZi_gives_a_funding_plans_lines()
    {
        var db = Site.Db();
        var z = new 资金计划 { gz = 41, 单位简称 = "总部", 编号 = "Z" + Guid.NewGuid().ToString("N").Substring(0, 8), 日期 = DateTime.Today };
        db.资金计划.InsertOnSubmit(z);
        db.SubmitChanges();
        db.计划资金.InsertOnSubmit(new 计划资金 { 单ID = z.ID, 序号 = 1, 项目 = "材料款", 主题 = "三月", 计划付款 = 5 });
        db.SubmitChanges();
        // A funding plan's line shows 项目 and 主题 joined by one space.
        Assert.Contains("\"项目\":\"材料款 三月\"", Call("DanZi", "gz=41&di=" + z.ID));
    }
}
