/*
 * Player bat that keeps a position vector and a separate draw rectangle, clamps vertical movement
 * to the viewport, and can switch speed and size. The owner calls UpdatePosition each frame, which
 * copies the position into batRect and turns frame time into ElapsedTime; MoveUp and MoveDown then
 * scale MoveSpeed by that value. Drawing stretches the texture into batRect, so size changes show
 * there. The framework interface members return fixed values or do nothing.
 */
using System;
using Microsoft.Xna.Framework;
using Microsoft.Xna.Framework.Content;
using Microsoft.Xna.Framework.Graphics;
using Pong;
using Microsoft.Xna.Framework.Input;

namespace Pong
{
    public class Bat : IGameEntity, IGameComponent, IUpdateable, IDrawable
    {
        #region Variables

        Texture2D texture;
        KeyboardState current;
        KeyboardState previous;

        public Vector2 BatPosition;
        Vector2 origin;
        public float MoveSpeed;
        public float ElapsedTime;
        public Rectangle batRect;
        int points;
        int yHeight;
        public float turbo;
        public float recharge;
        public float interval;
        public bool isTurbo;
        protected int scale = 6;

        Input input;

        int selectedStage;

        SafeArea safeArea;


        #endregion


        /// <summary>
        /// Reads the viewport through GlobalShare.gameplayScreenInstance, so that screen must exist
        /// before any bat is built. The position computed from screenSize is then replaced by one
        /// flush with the left or right edge of the title-safe area and centred vertically in it.
        /// </summary>
        public Bat(ContentManager contentManager, Vector2 screenSize, bool side) //side: left = true, right = false
        {
            safeArea = new SafeArea();

            //Initialize Parameters
            this.MoveSpeed = 8.75f;
            recharge = 100;
            this.points = 0;
            this.interval = 5;

            //Load Texture
            texture = contentManager.Load<Texture2D>("gfx/bats/batGrey");

           
            // Starts at the texture's own size; AIBat and the size methods replace it later.
            batRect = new Rectangle(0, 0, texture.Width, texture.Height);
            //Initialize BatPosition
          if (side)
            {
                this.BatPosition = new Vector2(30, screenSize.Y/2-batRect.Height/2);
            }
            else
            {
                this.BatPosition = new Vector2(screenSize.X - 76, screenSize.Y/2-batRect.Height/2);
            }
           
           
            Rectangle titleSafeArea = GlobalShare.gameplayScreenInstance.ScreenManager.GraphicsDevice.Viewport.TitleSafeArea;

            if (side)//Left Bat
            {
              
            //Left bat position in relation to title safe area of the screen
                this.BatPosition = new Vector2(titleSafeArea.X, titleSafeArea.Center.Y - batRect.Height/2);
            }
            else //Right Bat
            {

                this.BatPosition = new Vector2(titleSafeArea.X + titleSafeArea.Width - batRect.Width, titleSafeArea.Center.Y - batRect.Height/2);
            }

            //Other Initializations
            yHeight = (int)screenSize.Y;
            input = new Input();
            this.origin = new Vector2(texture.Width / 2, texture.Height / 2);
            
        }


        //Gets the bat's dimensions
        public Rectangle GetSize()
        {
            return batRect;
        }

        //Sets the position making sure not to go outside the screen
        public void SetPosition(Vector2 position)
        {
         
            // Only Y is clamped, into the range Top to Bottom minus bat height. With a 720-high
            // viewport at 0 and a 120-high bat, Y 650 becomes 600; X passes through unchanged.
            if (position.Y < GlobalShare.gameplayScreenInstance.ScreenManager.GraphicsDevice.Viewport.Bounds.Top)
            {
                position.Y = GlobalShare.gameplayScreenInstance.ScreenManager.GraphicsDevice.Viewport.Bounds.Top;
            }
            if (position.Y > GlobalShare.gameplayScreenInstance.ScreenManager.GraphicsDevice.Viewport.Bounds.Bottom - batRect.Height)
            {
                position.Y = GlobalShare.gameplayScreenInstance.ScreenManager.GraphicsDevice.Viewport.Bounds.Bottom - batRect.Height;
            } 
            this.BatPosition = position;
        }

        //Gets the current position
        public Vector2 GetPosition()
        {
            return BatPosition;
        }

        //Move up
        public void MoveUp()
        {
            // MoveSpeed is in pixels per fiftieth of a second: 8.75 gives 437.5 pixels per second,
            // about 7.3 per frame at 60 fps.
            SetPosition(BatPosition + new Vector2(0, -MoveSpeed*ElapsedTime));
        }

        //Move down
        public void MoveDown()
        {
            SetPosition(BatPosition + new Vector2(0, MoveSpeed * ElapsedTime));
        }

        public void LeftBatEasySize()
        {
            batRect = new Rectangle(0, 0, (texture.Width * 2), (texture.Height *2));
        }

        //Updates the bat's position
        public virtual void UpdatePosition(Ball ball, GameTime gameTime)
        {
            // Draw uses batRect, not BatPosition, so a move shows only after this copy; the cast
            // truncates fractions.
            batRect.X = (int) BatPosition.X;
            batRect.Y = (int)BatPosition.Y;
            // Multiplying by 50 makes one unit of MoveSpeed equal one pixel per frame at 50 fps;
            // at 60 fps this is about 0.83.
            ElapsedTime = ((float) gameTime.ElapsedGameTime.TotalSeconds)*50; 
        }

        float coolDown;
        float coolDownSpeed = .001f;

        //Turn turboOn
        public void TurboOn()
        {
            // Turbo sets speed 14 (700 pixels per second); DisableTurbo sets 5 (250 pixels per
            // second).
            coolDown = 1.0f;
            MoveSpeed = 14f;
            isTurbo = true;
        }

        //Turn turboOff
        public void DisableTurbo()
        {
            coolDown = 0;
            MoveSpeed = 5f;
            isTurbo = false;
           
        }

        public void ShrinkBat()
        {
            // Integer division by scale 6 turns a 24-by-120 texture into 4 by 20. Like the other
            // size methods, this resets X and Y to 0 until the next UpdatePosition.
            batRect = new Rectangle(0, 0, texture.Width / scale, texture.Height / scale);
        }

        public void NormalSize()
        {
            batRect = new Rectangle(0, 0, texture.Width, texture.Height);
        }

        public void ResetPosition()
        {
            // Centres on the screen height given to the constructor rather than on the title-safe
            // area. It goes through SetPosition, so the clamp still applies.
            SetPosition(new Vector2(GetPosition().X, yHeight / 2 - batRect.Height / 2));
        }

        public virtual void Draw(SpriteBatch spriteBatch)
        {
            spriteBatch.Draw(texture, this.batRect, Color.White);
        }


        #region IGameEntity Members

        public Vector2 Position
        {
            get
            {
                return BatPosition;
            }
            set
            {
                // Writes straight to BatPosition and skips the clamp in SetPosition.
                BatPosition = value;
            }
        }

        public Vector2 Origin
        {
            get
            {
                return origin;
            }
            set
            {
                origin = value;
            }
        }

        public float Scale
        {
            get;
            set;
        }

        public float Rotation
        {
            get
            {
                // Always 0, and the setter discards any value.
                return 0;
            }
            set
            {

            }
        }

        public Rectangle bounds
        {
            get;
            set;
        }

        public bool DoCollision(IGameEntity entity) //AABB collision
        {
            // Always false, so callers get no collision result from here.
            return false;
        }
        #endregion

        #region IGameComponent Members

        public void Initialize()
        {
        }

        #endregion

        #region IComponent Members

        public bool Enabled
        {
            get { return true; }
        }

        /// <summary>
        /// This class never raises this event or the other interface events.
        /// </summary>
        public event EventHandler<EventArgs> EnabledChanged;

        #endregion

        #region IUpdateable Members

        /// <summary>
        /// Empty; the per-frame work happens in UpdatePosition and Draw(SpriteBatch), which take a
        /// ball and a sprite batch that this signature lacks.
        /// </summary>
        public void Update(GameTime gameTime)
        {
        }

        public int UpdateOrder
        {
            get { return 0; }
        }

        public event EventHandler<EventArgs> UpdateOrderChanged;

        #endregion

        #region IDrawable Members

        public void Draw(GameTime gameTime)
        {
        }

        public int DrawOrder
        {
            get { return 0; }
        }

        public bool Visible
        {
            get { return true; }
        }

        public event EventHandler<EventArgs> DrawOrderChanged;

        public event EventHandler<EventArgs> VisibleChanged;

        #endregion
    }

}
