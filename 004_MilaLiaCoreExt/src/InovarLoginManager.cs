/*
 * Checks a login string of the form "token:publicKey". The token is posted with the app number,
 * url and school name to a remote validation endpoint, which replies with a base64 signature and a
 * user name. The signature is then verified against the token's bytes using the public key taken
 * from the login string. Every failure path, including exceptions, returns a status with Valid and
 * UserInovar false rather than throwing. Two helpers test whether a token has this shape and
 * decode it from query arguments.
 */
using System;
using System.Linq;
using System.Security.Cryptography;
using System.Text;
using MilaLia.Core.Auth;
using MilaLia.Core.Shared;
using RestSharp;
using ServiceStack.Text;

namespace MilaLia.Core.Ext
{
    public class InovarLoginManager
    {
        private class Signature
        {
            public string token { get; set; }
            public int app { get; set; }
            public string url { get; set; }
            public string nomeescola { get; set; }
        }
        
        private class SignedInfo
        {
            public string signature { get; set; }
            public string user { get; set; }
        }
        
        public class ValidationStatus
        {
            public bool Valid { get; set; }
            
            public string UserName { get; set; }
            
            public bool UserInovar { get; set; }
        }

        /// <summary>
        /// A blank login returns at once without any network call; otherwise the result depends on
        /// both the remote reply and the local signature check.
        /// </summary>
        public static ValidationStatus Validate(string login, AppItem app, string url, string nomeEscola)
        {
            if (string.IsNullOrWhiteSpace(login))
                return new ValidationStatus
                {
                    Valid = false,
                    UserInovar = false
                };

            try
            {
                // Splitting "abc:KEY" gives msg "abc" and pub "KEY"; extra colon segments are
                // ignored, and a login with no colon makes data[1] throw, which the catch turns
                // into an invalid status.
                var data = login.Split(new [] { ':' });
                var pub = data[1];
                var msg = data[0];

                var sign = new Signature
                {
                    token = msg,
                    app = (int) app,
                    url = url,
                    nomeescola = nomeEscola
                };

                var cli = new RestClient("https://support.example/");

                var req = new RestRequest("api/ValidateCode/", Method.POST);
                req.AddJsonBody(sign);

                var res = cli.Execute(req);
                var retObj = res.Content.FromJson<SignedInfo>();

                // A missing or non-base64 signature in the reply throws here and ends in the catch
                // below.
                var sigBytes = Convert.FromBase64String(retObj.signature);
                // UnicodeEncoding yields UTF-16 little-endian bytes, so the remote signature must
                // have been computed over the token in that same encoding.
                var msgBytes = new UnicodeEncoding().GetBytes(msg);

                var authOk = HashAndSign.VerifySignedHash(msgBytes, sigBytes, pub);

                if (authOk)
                    return new ValidationStatus
                    {
                        Valid = true,
                        UserName = retObj.user,
                        UserInovar = true
                    };

                return new ValidationStatus
                {
                    Valid = false,
                    UserName = "",
                    UserInovar = false
                };
            }
            catch
            {
                return new ValidationStatus
                {
                    Valid = false,
                    UserName = "",
                    UserInovar = false
                };
            }
        }

        /// <summary>
        /// Shape check only, with no verification: a 33-character string containing a colon passes,
        /// and a string of 32 characters or fewer never does.
        /// </summary>
        public static bool IsTokenInovar(string token)
        {
            return !string.IsNullOrWhiteSpace(token) &&
                   token.Length > 32 &&
                   token.Contains(":");
        }

        /// <summary>
        /// Only the first argument is read; it is URL-decoded as base64 and then decoded to text,
        /// and null comes back for a null or empty array, a blank first argument or any decoding
        /// error.
        /// </summary>
        public static string GetTokenFromQueryArgs(string[] queryArgs)
        {
            try
            {
                if (queryArgs != null && queryArgs.Any())
                {
                    var arg = queryArgs[0];

                    if (!string.IsNullOrWhiteSpace(arg))
                        return Helpers.ConvertBase64StringToString(Helpers.UrlDecodeBase64(arg));
                }

                return null;
            }
            catch
            {
                return null;
            }
        }
    }
}
