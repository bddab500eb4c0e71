/*
 * Drives the Talraria signing routines over HTTP. Each test inserts its own 文件 row through the
 * application's data context and has iuQp build a two-step chain for it. It then calls the service
 * through a fresh Site client per call and reads the chain back with QianPi. QianYes on the
 * waiting step records its signer and sets the next step waiting. The last signature stamps the
 * document's 签批日期 and clears 待签. QianNo puts a signed step back to waiting.
 */
using System;
using System.IO;
using System.Linq;
using System.Xml.Linq;
using Emp.Models;
using Newtonsoft.Json.Linq;
using Xunit;

// The database routines behind the Talraria service (QianPi, QianDan, QianYes, QianNo, HJBL2), on the site with its
// database made from the script. Each test files a document of its own with the application's EmpDC and builds its
// approval chain (iuQp) from the seed flow of 文件: step 1 办公室主任, step 2 经理.
[Collection("site")]
public class RoutinesTests
{
    readonly Site site;
    public RoutinesTests(Site site) { this.site = site; }

    /// <summary>
    /// Walks up from the test's base directory to the folder holding src/EMP/Web.config and reads
    /// DefaultConnection, so rows written here land in the database the site reads.
    /// </summary>
    static EmpDC Db()
    {
        var d = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
        while (!File.Exists(Path.Combine(d.FullName, "src", "EMP", "Web.config"))) d = d.Parent;
        var cs = XDocument.Load(Path.Combine(d.FullName, "src", "EMP", "Web.config")).Descendants("add")
            .First(a => (string)a.Attribute("name") == "DefaultConnection").Attribute("connectionString").Value;
        return new EmpDC(cs);
    }

    static int NewDocument()
    {
        var db = Db();
        // The random eight-hex suffix keeps 编号 distinct across tests and reruns on the one
        // database; gz 11 picks the seed flow of 文件 with its two steps.
        var f = new 文件 { gz = 11, 编号 = "T" + Guid.NewGuid().ToString("N").Substring(0, 8), 日期 = DateTime.Today, 类别 = "通知",
            名称 = "测试", 经办人 = "王五", 部门 = "财务部", 分子ID = "0101", 分子简称 = "总部" };
        db.文件.InsertOnSubmit(f);
        db.SubmitChanges();
        // iuQp answers the number of steps it created, two for the seed flow, so a different count
        // means the chain was not built as the tests expect.
        Assert.Equal(2, db.iuQp(11, f.ID, ""));
        return f.ID;
    }

    // xm: the staff member signed in through Talraria's Login first, as the signer must be
    string Call(string method, string query, string xm = null)
    {
        var c = site.Client();
        // Login's answer is discarded; only the session cookie it leaves in this client matters
        // for the call that follows.
        if (xm != null) c.GetAsync("/Talraria.asmx/Login?uid=" + U(xm) + "&pwd=123").Wait();
        return Site.Text(c.GetAsync("/Talraria.asmx/" + method + "?" + query).Result);
    }

    JArray Steps(int di)
    {
        var r = Call("QianPi", "gz=11&di=" + di);
        // QianPi prefixes its JSON array with "签批:", three characters, which Substring(3) strips
        // before parsing.
        Assert.StartsWith("签批:", r);
        return JArray.Parse(r.Substring(3));
    }

    static string U(string s) { return Uri.EscapeDataString(s); }

    [Fact]
    public void QianPi_gives_the_chain_with_the_first_step_waiting()
    {
        var s = Steps(NewDocument());
        Assert.Equal(new[] { "办公室主任", "经理" }, s.Select(x => (string)x["岗位"]));
        Assert.Equal(new[] { true, false }, s.Select(x => (bool)x["待签"]));
        Assert.Equal("王五", (string)s[0]["经办人"]);
    }

    [Fact]
    public void QianDan_lists_the_steps_waiting_for_a_position_in_its_unit()
    {
        int di = NewDocument();
        var r = Call("QianDan", "gw=" + U("办公室主任") + "&xm=" + U("李四") + "&dw=" + U("总部") + "&i=1&sj=2000-01-01");
        Assert.StartsWith("签单:", r);
        // Single fails if the new document is missing from the list or listed twice.
        var mine = JArray.Parse(r.Substring(3)).Single(x => (int)x["单ID"] == di);
        Assert.Equal("文件", (string)mine["工作名称"]);
        // The ID in a QianDan row is the step's own ID, the same one QianPi reports for the first
        // step.
        Assert.Equal((int)Steps(di)[0]["ID"], (int)mine["ID"]);
        // The second position's list must not show the document yet, because its step is not
        // waiting until the first is signed.
        Assert.DoesNotContain(JArray.Parse(Call("QianDan", "gw=" + U("经理") + "&xm=" + U("张三") + "&dw=" + U("总部") + "&i=1&sj=2000-01-01").Substring(3)),
            x => (int)x["单ID"] == di);
    }

    [Fact]
    public void QianYes_passes_the_document_on_and_the_last_step_sets_its_签批日期()
    {
        int di = NewDocument();
        var s = Steps(di);
        Assert.Contains("\"待签岗位\":\"经理\"", Call("QianYes", "id=" + s[0]["ID"] + "&qzr=" + U("李四") + "&qpyj=" + U("同意"), "李四"));
        s = Steps(di);
        Assert.Equal("李四", (string)s[0]["签字人"]);
        Assert.True((bool)s[1]["待签"]);
        // 签批日期 stays null after the first signature and is set only when the last step is signed.
        Assert.Null(Db().文件.Single(x => x.ID == di).签批日期);

        Assert.Contains("\"结果\":\"已签\"", Call("QianYes", "id=" + s[1]["ID"] + "&qzr=" + U("张三") + "&qpyj=" + U("签发"), "张三"));
        var f = Db().文件.Single(x => x.ID == di);
        Assert.NotNull(f.签批日期);
        Assert.False(f.待签.Value);
        // Signing a step that is already signed answers "签名失败！" instead of signing again.
        Assert.Equal("签名失败！", Call("QianYes", "id=" + s[1]["ID"] + "&qzr=" + U("张三") + "&qpyj=x", "张三"));
    }

    [Fact]
    public void QianYes_and_QianNo_sign_only_in_the_signed_in_staff_members_name()
    {
        int di = NewDocument();
        var id = Steps(di)[0]["ID"];
        Assert.Equal("错误:签字人须为登录职员", Call("QianYes", "id=" + id + "&qzr=" + U("李四") + "&qpyj=x"));
        Assert.Equal("错误:签字人须为登录职员", Call("QianYes", "id=" + id + "&qzr=" + U("李四") + "&qpyj=x", "王五"));
        // Both refused calls left the step unsigned.
        Assert.Null((string)Steps(di)[0]["签字人"]);
        Call("QianYes", "id=" + id + "&qzr=" + U("李四") + "&qpyj=" + U("同意"), "李四");
        Assert.Equal("错误:签字人须为登录职员", Call("QianNo", "id=" + id + "&qzr=" + U("李四") + "&qpyj=x", "王五"));
    }

    [Fact]
    public void QianNo_takes_back_a_signature_only_for_its_signer()
    {
        int di = NewDocument();
        var id = Steps(di)[0]["ID"];
        Call("QianYes", "id=" + id + "&qzr=" + U("李四") + "&qpyj=" + U("同意"), "李四");
        // A signed-in member who did not sign the step cannot take it back, even when qzr names
        // that member.
        Assert.Equal("错误:撤销失败！", Call("QianNo", "id=" + id + "&qzr=" + U("张三") + "&qpyj=x", "张三"));
        Assert.Contains("\"序号\":1,\"待签岗位\":\"办公室主任\"", Call("QianNo", "id=" + id + "&qzr=" + U("李四") + "&qpyj=" + U("撤回"), "李四"));
        var s = Steps(di);
        Assert.Equal(new[] { true, false }, s.Select(x => (bool)x["待签"]));
        Assert.Null((string)s[0]["签字人"]);
    }

    [Fact]
    public void An_unknown_document_has_no_chain_and_its_step_cannot_be_signed()
    {
        // No document has ID 999999 here, so QianPi answers an empty array.
        Assert.Empty(Steps(999999));
        Assert.Equal("签名失败！", Call("QianYes", "id=999999&qzr=" + U("李四") + "&qpyj=x", "李四"));
    }

    [Fact]
    public void gHJBL_gives_the_registered_name()
    {
        // Compared as an exact string, so a change in the seeded name, in versionCode or in the
        // order the serializer writes the members breaks it.
        Assert.Equal("环境:{\"RegCN\":\"演示公司\",\"Version\":null,\"versionCode\":2}", Call("gHJBL", ""));
    }
}
