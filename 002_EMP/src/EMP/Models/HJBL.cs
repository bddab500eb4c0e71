namespace Emp.Models
{
	/// <summary>
	/// 环境变量: the version the mini-program checks, and the registered company name. RegCN is a
	/// field because Talraria.gHJBL passes it by ref to EmpDC.HJBL2.
	/// </summary>
	public class HJBL
	{
		public string Version { get; set; }

		public int versionCode { get; set; }

		public string RegCN;
	}
}
