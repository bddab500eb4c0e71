using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Xml.Linq;
using Emp.Models;
using Xunit;

// The site as start-web.sh serves it (database stand-in, fastcgi-mono-server4, nginx), on its own ports
// and with a fresh database in a temporary run folder. Tests reach the application only through HTTP.
public class Site : IDisposable
{
    readonly string script, run;
    readonly Dictionary<string, string> env;
    public readonly string Address;

    public Site()
    {
        var d = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
        while (!File.Exists(Path.Combine(d.FullName, "src", "EMP", "start-web.sh"))) d = d.Parent;
        script = Path.Combine(d.FullName, "src", "EMP", "start-web.sh");
        run = Path.Combine(Path.GetTempPath(), "emp-web-test-" + Guid.NewGuid().ToString("N"));
        env = new Dictionary<string, string> { { "EMP_RUN", run }, { "EMP_PORT", "18092" }, { "EMP_FCGI_PORT", "19001" } };
        var lines = Sh("");
        Address = lines[lines.Length - 1].TrimEnd('/');
    }

    string[] Sh(string arg)
    {
        var p = new ProcessStartInfo("/bin/bash", script + " " + arg) { UseShellExecute = false, RedirectStandardOutput = true };
        foreach (var e in env) p.EnvironmentVariables[e.Key] = e.Value;
        using (var x = Process.Start(p))
        {
            var o = x.StandardOutput.ReadToEnd();
            x.WaitForExit();
            return o.Trim().Split('\n');
        }
    }

    public void Dispose()
    {
        Sh("stop");
        Directory.Delete(run, true);
    }

    // A browser of its own: cookies (the session) kept, redirects not followed.
    public HttpClient Client()
    {
        var h = new HttpClientHandler { CookieContainer = new CookieContainer(), AllowAutoRedirect = false };
        return new HttpClient(h) { BaseAddress = new Uri(Address) };
    }

    public static HttpResponseMessage Post(HttpClient c, string path, params string[] form)
    {
        var f = new List<KeyValuePair<string, string>>();
        for (int i = 0; i < form.Length; i += 2) f.Add(new KeyValuePair<string, string>(form[i], form[i + 1]));
        return c.PostAsync(path, new FormUrlEncodedContent(f)).Result;
    }

    // The application's own data context on the site's database (Web.config's DefaultConnection), for the rows a test needs.
    public static EmpDC Db()
    {
        var d = new DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory);
        while (!File.Exists(Path.Combine(d.FullName, "src", "EMP", "Web.config"))) d = d.Parent;
        var cs = XDocument.Load(Path.Combine(d.FullName, "src", "EMP", "Web.config")).Descendants("add")
            .First(a => (string)a.Attribute("name") == "DefaultConnection").Attribute("connectionString").Value;
        return new EmpDC(cs);
    }

    public static string Text(HttpResponseMessage r)
    {
        return r.Content.ReadAsStringAsync().Result;
    }
}

[CollectionDefinition("site")]
public class SiteCollection : ICollectionFixture<Site> { }
