/*
 * Web API controller under the default api route. Its two GET actions return fixed placeholder
 * values, and its POST, PUT and DELETE actions do nothing.
 */
using System.Collections.Generic;
using System.Net.Http;
using System.Web.Http;
using Emp.Models;
using Newtonsoft;
using System.Runtime.Serialization.Json;
using Newtonsoft.Json;
namespace Emp.Controllers
{
    public class WxapiController : ApiController
    {
        // GET api/<controller>
        [AcceptVerbs("GET", "POST")]
        [HttpGet]
        public IEnumerable<string> Get()
        {
            return new string[] { "value1", "value2" };
        }
        /// <summary>
        /// Property names are lowercase with underscores, matching the session_key, expires_in and
        /// openid keys by spelling, and every field is held as a string.
        /// </summary>
        private class UserData
        {
            public string session_key { set; get; }
            public string expires_in { set; get; }
            public string openid { set; get; }
        }
        private class UserDataReturn
        {
            public string openid { set; get; }
        }

        // GET api/<controller>/5
        public string Get(int id)
        {
            return "value";
        }

        // POST api/<controller>
        public void Post([FromBody]string value)
        {
        }

        // PUT api/<controller>/5
        public void Put(int id, [FromBody]string value)
        {
        }

        // DELETE api/<controller>/5
        public void Delete(int id)
        {
        }
    }
}
