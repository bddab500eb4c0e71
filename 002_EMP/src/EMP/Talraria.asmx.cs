/*
 * Exposes ASMX script methods that look up employee roles, sign-off lists, document headers,
 * detail lines and attachments, and record sign-offs. Each method writes plain UTF-8 text of the
 * form "tag:payload" and then ends the response. Success payloads are mostly JSON, and errors
 * become "错误:" plus the exception message. Login stores 姓名, 岗位 and zi in the session; FuJian and
 * FuJianA require 姓名 to be set, and QianYes and QianNo require it to equal the signer. tableName
 * maps a gz work-type code to a table name through db.工作, and DanJu, DanZi and FuJian switch on
 * that name. strJson rewrites serializer date tokens into readable text.
 */
namespace Emp
{
    using System;
    using System.Collections.Generic;
    using System.ComponentModel;
    using System.Linq;
    using System.Web;
    using System.Web.Script.Serialization;
    using System.Web.Script.Services;
    using System.Web.Services;
    using System.Data.Linq;
    using System.Text.RegularExpressions;
    using Emp.Models;

    [WebServiceBinding(ConformsTo = WsiProfiles.BasicProfile1_1)]
    [ToolboxItem(false)]
    [ScriptService]
    public class Talraria : System.Web.Services.WebService
    {
        /// <summary>
        /// A single data context held per service instance and used by every method of the class.
        /// </summary>
        EmpDC db = new EmpDC();

        [WebMethod(EnableSession = true)]
        public void HJBL2()
        {
            // Each web method follows the same pattern: it builds rt inside try, replaces it with
            // an error text in catch, and always writes rt and ends the response in finally. The
            // caller therefore receives exactly one tagged line whether the call succeeds or
            // fails.
            string rt = "";
            try
            {
                // The version values are fixed in code, so this method never reaches the database.
                HJBL rd = new HJBL() { Version = "21.0501", versionCode = 5, };
                rt = "环境:" + new JavaScriptSerializer().Serialize(rd);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void gHJBL()
        {
            string rt = "";
            try
            {
                HJBL rd = new HJBL();
                rd.versionCode = 2;
                // The stored routine fills RegCN through a ref argument. Passing it by ref only
                // compiles if RegCN is a field of HJBL, not a property.
                db.HJBL2(ref rd.RegCN);
                rt = "环境:" + new JavaScriptSerializer().Serialize(rd);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void Login(string uid,string pwd)
        {
            string rt = "";
            try
            {
                // Matches the account on both 姓名 and PW. The projection exposes 分子ID twice, as zi
                // and as 单位ID, so the client gets both keys.
                var r = from a in db.职员
                        where a.姓名 == uid && a.PW == pwd   //判断账号密码
                        select new { a.ID, a.姓名, a.岗位, a.部门, zi = a.分子ID, 单位ID = a.分子ID, 单位简称 = a.分子简称, a.组织ID };

                // Single also throws when nothing matches, so a wrong name or password comes back
                // as "错误:" text rather than as an empty result.
                var x = r.Single();    //存在多个相同账号则出错
                // FuJian and FuJianA later test Session["姓名"], and QianYes and QianNo compare it
                // with the signer name.
                Session["姓名"] = x.姓名; Session["岗位"] = x.岗位; Session["zi"] = x.zi;   //在服务器中储存以备查用
                rt = "职员:" + new JavaScriptSerializer().Serialize(x);
            }
            catch (Exception ex)
            { 
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }
             
        /// <summary>
        /// Selects one of the current employee's posts by its 序号 and copies that post's 岗位, 部门 and
        /// zi into the session.
        /// </summary>
        public void GwAu(byte i)
        { 
            string rt = "";
            int ri=0;

            try
            {
                    // An unboxing cast throws if the session key is absent or does not hold an
                    // int. The catch block reports that as error text.
                    ri = (int)Session["职员ID"];
                var r = from a in db.职员岗位
                    where a.职员ID ==ri && a.序号 == i                    
                    select new { a.岗位, a.部门, a.zi, a.分子简称, a.组织ID };

                var x = r.Single();     //用Single方法则找不到记录时出错，只允许唯一模版
                // Overwrites the post data that Login stored, so later calls see the newly chosen
                // post.
                Session["岗位"] = x.岗位; Session["部门"] = x.部门; Session["zi"] = x.zi;
                rt = "职员:" + new JavaScriptSerializer().Serialize(x);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }            
        }

        [WebMethod(EnableSession = true)]
        public void JueSe2(int yi)
        {
            string rt = "";

            try
            {
                // Lists every post of employee yi, including the 序号 values that GwAu takes as i.
                // An employee with no posts yields "角色:[]".
                var r = from a in db.职员岗位
                    where a.职员ID == yi                    
                    select new { a.序号, a.岗位, a.部门, a.分子简称, a.组织ID };

                // The query is enumerated only while it is being serialized, so database errors
                // surface here and are caught below.
                rt = "角色:" + new JavaScriptSerializer().Serialize(r);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        //读取签单数据
        [WebMethod(EnableSession = true)]
        public void QianDan(string gw,string xm,string dw,byte i,DateTime sj)
        {
            string rt = "";

            try
            {
                // A value above 10 carries a marker and is reduced by 10; for example, 13 becomes
                // 3 before being passed on.
                if (i > 10) { i -= 10; }  //打回带有标记需去除
                var r = from a in db.QianDan(gw, xm, dw, i, sj) select a;
                rt = "签单:" + new JavaScriptSerializer().Serialize(r);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        //根据工作类型代码返回基本表名
        //返回表名而不集中在数据库函数中的目的是方便转移数据库后的再装配
        //表名移在其他函数中表示及时发现问题可以省了很多事后的 sql 语句阅读过程
        
        private string tableName(short gz)
        {
            // First throws when no 工作 row has this code, and callers report that as error text. If
            // several rows share the code, the first one's 表 is used.
            var r = from a in db.工作 where a.i==gz select a.表;
            return r.First();
        }

        //因为 DateTime 的 JSON 串可能带 '\\\/Date(1527173524276)\\\/'
        private string strJson(string json) 
        {
            // JavaScriptSerializer emits dates as the escaped token \/Date(ms)\/. The whole token,
            // slashes included, is replaced, so the surrounding quotes remain and the value
            // becomes a quoted date string. A negative millisecond value does not match \d+ and is
            // left as it is.
            json = Regex.Replace(json, @"\\/Date\((\d+)\)\\/", match =>
              {
                  // The origin has Kind Unspecified, which ToLocalTime treats as UTC. Input
                  // 86400000, for example, becomes midnight one day after the epoch in UTC and is
                  // then shifted by the server's time zone.
                  DateTime origin = new DateTime(1970, 1, 1);
                  DateTime date = origin.AddMilliseconds(long.Parse(Regex.Match(match.Groups[1].Value,@"\d+").Value));
                  date = date.ToLocalTime();
                  // The format keeps whole seconds, so the milliseconds in the token are dropped.
                  return date.ToString("yyyy-MM-dd HH:mm:ss");
              });
            return json;
        }

        [WebMethod(EnableSession = true)]
        public void DanJu(short gz, int di)
        {
            string rt = "";
            try
            {
                string tn = tableName(gz);
                IEnumerable<object> r;
                // Each case also filters on gz, so a row in the same table that has the same ID
                // but a different work type is not returned.
                switch (tn)
                {
                    case "工程": r = from a in db.工程 where a.ID == di && a.gz == gz select a; break;
                    case "供方": r = from a in db.供方 where a.ID == di && a.gz == gz select a; break;
                    case "合同": r = from a in db.合同 where a.ID == di && a.gz == gz select a; break;
                    case "材料计划": r = from a in db.材料计划 where a.ID == di && a.gz == gz select a; break;
                    case "收料单": r = from a in db.收料单 where a.ID == di && a.gz == gz select a; break;
                    case "发料单": r = from a in db.发料单 where a.ID == di && a.gz == gz select a; break;
                    case "资金计划": r = from a in db.资金计划 where a.ID == di && a.gz == gz select a; break;
                    case "结审单": r = from a in db.结审单 where a.ID == di && a.gz == gz select a; break;
                    case "付审单": r = from a in db.付审单 where a.ID == di && a.gz == gz select a; break;
                    case "发票": r = from a in db.发票 where a.ID == di && a.gz == gz select a; break;
                    case "单": r = from a in db.单 where a.ID == di && a.gz == gz select a; break;
                    case "单请": r = from a in db.单请 where a.ID == di && a.gz == gz select a; break;
                    case "印章": r = from a in db.印章 where a.ID == di && a.gz == gz select a; break;
                    case "印章使用": r = from a in db.印章使用 where a.ID == di && a.gz == gz select a; break;
                    case "证件": r = from a in db.证件 where a.ID == di && a.gz == gz select a; break;
                    case "证件使用": r = from a in db.证件使用 where a.ID == di && a.gz == gz select a; break;
                    case "作单": r = from a in db.作单 where a.ID == di && a.gz == gz select a; break;
                    // An unmapped table name leaves r null; the serializer writes null, so the
                    // reply becomes the table name followed by ":null".
                    default: r = null; break;
                }
                string json = new JavaScriptSerializer().Serialize(r);
                // The tag is the table name itself rather than a fixed word, so the client can
                // tell which kind of document came back.
                rt = tn + ":" + strJson(json);             
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void DanZi(short gz, int di)
        {
            string rt = "";
            try
            {
                string tn = tableName(gz);
                IEnumerable<object> r;
                // The first five cases project their rows into one shared shape (ID, 单ID, 序号,
                // 资源编号, 项目, 数量, 单价, 合价, 科目), so the client can show them the same way. The
                // remaining named cases return whole rows.
                switch (tn)
                {

                    case "材料计划":
                        r = from a in db.计划资源
                            where a.单ID == di
                            select new
                            {
                                a.ID,
                                a.单ID,
                                a.序号,
                                a.资源编号,
                                a.名称与规格,
                                a.单位,
                                项目 = (a.名称与规格 + " (" + a.需用量 + a.单位 + "x" + (a.单价 == null ? 0 : a.单价) + "元)").Replace("x0.0000元", "x 元"),
                                数量 = a.需用量,a.单价,a.合价,a.备注,
                                科目 = a.资源编号
                            };
                        break;

                    case "收料单":
                        r = from a in db.收料 where a.单ID == di
                             select new
                             {
                                 a.ID,
                                 a.单ID,
                                 a.序号,
                                 资源编号 = a.材料编号,                                 
                                 a.名称与规格,
                                 a.单位,
                                 项目 = a.名称与规格 + " (" + a.数量 + a.单位 + "x" + a.单价 + "元)",
                                 a.数量,a.单价,a.合价,a.备注,
                                 科目 = a.材料编号
                             };
                        break;

                    case "发料单":
                        r = from a in db.发料 where a.单ID == di
                            select new
                            {
                                a.ID,
                                a.单ID,
                                a.序号,
                                资源编号 = a.材料编号,                               
                                a.名称与规格,
                                a.单位,
                                项目 = a.名称与规格 + "(" + a.数量 + a.单位 + "x" + a.单价 + "元)",
                                a.数量, a.单价, a.合价, a.备注,
                                科目 = a.材料编号
                            };
                        break;

                    case "资金计划":
                        r = from a in db.计划资金
                            where a.单ID == di
                            select new { 
                                // A funding-plan row is treated as a single unit: 数量 is fixed at
                                // 1, 单价 takes 计划付款 and 合价 takes 审批付款.
                                a.ID, a.单ID, a.序号, 资源编号 = a.合同编号, 名称与规格 = a.供方名称, 单位 = a.付款类别, 
                                项目=a.项目+" " +a.主题, 数量=1, 单价 = a.计划付款, 合价 = a.审批付款, a.备注,
                                科目 = a.付款类别
                            };
                        break;

                    case "单":
                        r = from a in db.单细 where a.单ID == di
                            select new
                            {
                                a.ID,
                                a.单ID,
                                a.序号,
                                a.资源编号,                             
                                项目 = a.备注,
                                a.数量,
                                a.单价,
                                a.合价,
                                科目 = a.成本项
                            };
                        break;

                    case "单请":
                        r = from a in db.单请C where a.单ID == di select a;
                        break;

                    case "结审单":
                        r = from a in db.结审 where a.单ID==di select a;
                        break;

                    case "付审单":
                        r = from a in db.付审 where a.单ID == di select a;
                        break; 
                    
                    case "合同":
                        r = from a in db.合同签订 where a.单ID == di select a;
                        break;  

                    default:
                        // Returns "单子:[]" as long as no 单细 row has ID 0.
                        r = from a in db.单细 where a.ID == 0 select a;  // 因无相应的空结果集而作此让默认返回的是空的。
                        break;
                }
                string json = new JavaScriptSerializer().Serialize(r);
                // Unlike DanJu and FuJian, this reply does not go through strJson, so any DateTime
                // in the whole-row cases keeps the \/Date(ms)\/ form.
                rt = "单子:" + json;
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain;charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void FuJian(short gz, int di)
        {
            string rt = "";
            try
            {
                if (Session["姓名"] == null) throw new Exception("未登录");
                string tn = tableName(gz);
                // Attachments are keyed by table name plus the record ID in ri. Only metadata is
                // selected here; the file bytes are fetched separately by FuJianA using the
                // returned ID.
                var r = from a in db.附件
                        where a.表 == tn && a.ri == di
                        select new { a.ID, a.序, a.名称, a.日期, a.大小 };

                string json = new JavaScriptSerializer().Serialize(r);
                rt = "附件:" + strJson (json);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain;charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void FuJianA(int id)
        {
            string rt = "";
            try
            {
                if (Session["姓名"] == null) throw new Exception("未登录");
                // First throws when no attachment has this ID, and the catch block answers with
                // text instead of bytes.
                var r = (from a in db.附件 where a.ID == id select new { a.文件 }).First();
                
                // The raw bytes are sent as a generic binary stream with no file-name header.
                Context.Response.ContentType = "application/octet-stream";
                Context.Response.BinaryWrite(r.文件.ToArray());               
                }
            catch (Exception ex)
            {
                Context.Response.ContentType = "text/plain;charset=utf-8"; rt = "错误:" + ex.Message;
                Context.Response.Write(rt); 
            }
            finally
            {
                // Ending the response here covers both the binary path and the error path.
                Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void QianPi(short gz, int di)
        {
            string rt = "";

            try
            {
                // Returns the sign-off records of document di under work type gz as JSON.
                var r = from a in db.QianPi(gz,di) select a;
                rt = "签批:" + new JavaScriptSerializer().Serialize(r);
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain;charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }     

        [WebMethod(EnableSession = true)]
        public void QianYes(int id, string qzr, string qpyj)
        {
            string rt=""; string dqgw=null;DateTime? js;

            
            js = null;
            try  //Web 函数可以有多个签名，这里注意参数个数
            {
                // object.Equals compares the session value and qzr as strings by value, so the
                // signer name must match the logged-in name exactly.
                if (!object.Equals(Session["姓名"], qzr)) throw new Exception("签字人须为登录职员");   //只能以 Login 登录的本人签名
                // The routine reports the next pending post in dqgw and the sign time in js
                // through ref arguments.
                db.QianYes(id, qzr, ref dqgw,ref js, qpyj, true);  //最后参数指出是否允许跨步
                // A js value still null after the call is taken to mean the signature was not
                // stored.
                if (js==null)   //先判断是否存入 DateTime
                {
                    rt = "签名失败！"; 
                }
                else
                {
                    // The format keeps hours and minutes only, so a sign time of 09:30:15 is shown
                    // as 09:30.
                    string rq = string.Format("{0:yyyy-MM-dd HH:mm}", js);

                    // The reply JSON is assembled by hand from the signer, the formatted date and
                    // the next pending post.
                    rt = "批示:{\"结果\":\"已签\",\"签字人\":\"" + qzr + "\",\"签字日期\":\"" + rq + "\",\"待签岗位\":\"" + dqgw + "\"}";
                }
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }

        [WebMethod(EnableSession = true)]
        public void QianNo(int id, string qzr, string qpyj)
        {
            string rt = ""; string dqgw = null;
            byte? xh = null;
            
            try  //Web 函数可以有多个签名，这里注意参数个数
            {
                // Applies the same signer check as QianYes, so a withdrawal can only be made under
                // the logged-in name.
                if (!object.Equals(Session["姓名"], qzr)) throw new Exception("签字人须为登录职员");
                db.QianNo(id, qzr, ref xh, ref dqgw, qpyj, true);  //最后参数指出是否允许跨步
                // A missing or zero 序号 counts as failure. On success 序号 is written as a bare
                // number in the JSON, not as a string.
                if (xh == null||xh==0)
                { rt = "错误:撤销失败！"; }
                else { rt = "批示:{\"结果\":\"已删\",\"签字人\":\"" + qzr + "\",\"序号\":" + xh+",\"待签岗位\":\"" + dqgw + "\"}"; }                
            }
            catch (Exception ex)
            {
                rt = "错误:" + ex.Message;
            }
            finally
            {
                Context.Response.ContentType = "text/plain; charset=utf-8"; Context.Response.Write(rt); Context.Response.End();
            }
        }        
    }

}
